// Stand-in for the host's type library (AnsurTypeLib): a collection of standards.
// Members are those the plug-in calls or implements.
// A property whose own signature says object while its accessors take another type is used
// as a property from Visual Basic and implemented through its get_/set_ methods by the C#
// coclasses (see AnsurTypeLib.il).
.class interface public abstract auto ansi AnsurTypeLib.IStandardColl implements [mscorlib]System.Collections.IEnumerable
{
  .custom instance void [mscorlib]System.Reflection.DefaultMemberAttribute::.ctor(string) = ( 01 00 04 69 74 65 6D 00 00 )
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_Count'() cil managed {}
  .property instance object 'Count'()
  {
    .get instance int32 AnsurTypeLib.IStandardColl::get_Count()
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IStandard 'get_item'([opt] int32 'iIndex', [opt] string& 'sAlphaName', [opt] string& 'sCompleteName') cil managed
  {
    .param [1] = int32(0)
    .param [2] = ""
    .param [3] = ""
  }
  .property instance class AnsurTypeLib.IStandard 'item'(int32, string&, string&)
  {
    .get instance class AnsurTypeLib.IStandard AnsurTypeLib.IStandardColl::get_item(int32, string&, string&)
  }
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IStandardColl 'Clone'() cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Load'(class AnsurTypeLib.IXmlElement 'ixeIn', class AnsurTypeLib.IProgress 'iprLog') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'Save'(class AnsurTypeLib.IXmlDocument 'ixdOwner') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Add'(class AnsurTypeLib.IStandard 'istAdd') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Clear'() cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Remove'(string& 'sAlphaName', string& 'sCompleteName') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IStandardColl 'Select'(class AnsurTypeLib.IStandardColl 'ildSel') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'UpdateReferences'(class AnsurTypeLib.ITestElement 'iteOwner') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'PrintReport'(class AnsurTypeLib.IAnsurReport 'iarReport', class AnsurTypeLib.IStandardColl 'iscSelection', object 'vKeyTranslationTable') cil managed {}
  .method public hidebysig newslot abstract virtual instance class [mscorlib]System.Collections.IEnumerator 'GetEnumerator'() cil managed {}
}
