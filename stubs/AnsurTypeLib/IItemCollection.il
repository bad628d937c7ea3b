// Stand-in for the host's type library (AnsurTypeLib): a collection of data items.
// Members are those the plug-in calls or implements.
// A property whose own signature says object while its accessors take another type is used
// as a property from Visual Basic and implemented through its get_/set_ methods by the C#
// coclasses (see AnsurTypeLib.il).
.class interface public abstract auto ansi AnsurTypeLib.IItemCollection implements [mscorlib]System.Collections.IEnumerable
{
  .custom instance void [mscorlib]System.Reflection.DefaultMemberAttribute::.ctor(string) = ( 01 00 04 69 74 65 6D 00 00 )
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_Count'() cil managed {}
  .property instance object 'Count'()
  {
    .get instance int32 AnsurTypeLib.IItemCollection::get_Count()
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IDataItem 'get_item'([opt] int32 'lIndex', [opt] string& 'sName') cil managed
  {
    .param [1] = int32(0)
    .param [2] = ""
  }
  .property instance class AnsurTypeLib.IDataItem 'item'(int32, string&)
  {
    .get instance class AnsurTypeLib.IDataItem AnsurTypeLib.IItemCollection::get_item(int32, string&)
  }
  .method public hidebysig newslot abstract virtual instance void 'Add'(class AnsurTypeLib.IDataItem 'idiAdd', [opt] class AnsurTypeLib.IDataItem 'idiBefore', [opt] class AnsurTypeLib.IDataItem 'idiAfter') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Remove'(class AnsurTypeLib.IDataItem 'idiRem') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IItemCollection 'Clone'() cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Load'(class AnsurTypeLib.IXmlElement 'ixeIn', class AnsurTypeLib.IProgress 'iprLog') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'Save'(class AnsurTypeLib.IXmlDocument 'ixdOwner') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'LoadRegDefaults'(string& 'sPlugInID', int32 'hKey', string& 'sRegKey') cil managed {}
  .method public hidebysig newslot abstract virtual instance class [mscorlib]System.Collections.IEnumerator 'GetEnumerator'() cil managed {}
}
