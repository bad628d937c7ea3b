// Stand-in for the host's type library (AnsurTypeLib): a collection of service activities.
// Members are those the plug-in calls or implements.
// A property whose own signature says object while its accessors take another type is used
// as a property from Visual Basic and implemented through its get_/set_ methods by the C#
// coclasses (see AnsurTypeLib.il).
.class interface public abstract auto ansi AnsurTypeLib.IActivities implements [mscorlib]System.Collections.IEnumerable
{
  .custom instance void [mscorlib]System.Reflection.DefaultMemberAttribute::.ctor(string) = ( 01 00 04 69 74 65 6D 00 00 )
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_Count'() cil managed {}
  .property instance object 'Count'()
  {
    .get instance int32 AnsurTypeLib.IActivities::get_Count()
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IActivity 'get_item'([opt] int32 'lIdx', [opt] string& 'sActivity', [opt] string& 'sEvent') cil managed
  {
    .param [1] = int32(0)
    .param [2] = ""
    .param [3] = ""
  }
  .property instance class AnsurTypeLib.IActivity 'item'(int32, string&, string&)
  {
    .get instance class AnsurTypeLib.IActivity AnsurTypeLib.IActivities::get_item(int32, string&, string&)
  }
  .method public hidebysig newslot specialname abstract virtual instance bool 'get_SelectAll'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_SelectAll'(bool 'value') cil managed {}
  .property instance object 'SelectAll'()
  {
    .get instance bool AnsurTypeLib.IActivities::get_SelectAll()
    .set instance void AnsurTypeLib.IActivities::set_SelectAll(bool)
  }
  .method public hidebysig newslot abstract virtual instance void 'Add'(class AnsurTypeLib.IActivity 'iaNew', [opt] int32 'lBefore', [opt] int32 'lAfter') cil managed
  {
    .param [2] = int32(0)
    .param [3] = int32(0)
  }
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IActivity 'AddNew'(string& 'sActivity', string& 'sEvent') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IActivities 'Clone'() cil managed {}
  .method public hidebysig newslot abstract virtual instance bool 'Contains'(class AnsurTypeLib.IActivity 'iaEvent') cil managed {}
  .method public hidebysig newslot abstract virtual instance bool 'Selected'(class AnsurTypeLib.IActivity 'iaEvent') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Remove'([opt] int32 'lIdx', [opt] string& 'sActivity', [opt] string& 'sEvent') cil managed
  {
    .param [1] = int32(0)
    .param [2] = ""
    .param [3] = ""
  }
  .method public hidebysig newslot abstract virtual instance void 'Load'(class AnsurTypeLib.IXmlElement 'ixeIn', class AnsurTypeLib.IProgress 'iprLog') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'Save'(class AnsurTypeLib.IXmlDocument 'ixdOwner') cil managed {}
  .method public hidebysig newslot abstract virtual instance class [mscorlib]System.Collections.IEnumerator 'GetEnumerator'() cil managed {}
}
