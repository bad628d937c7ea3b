// Stand-in for the host's type library (AnsurTypeLib): a test element the host runs.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.ITestElement
{
  .method public hidebysig newslot specialname abstract virtual instance string 'get_PlugInID'() cil managed {}
  .property instance string 'PlugInID'()
  {
    .get instance string AnsurTypeLib.ITestElement::get_PlugInID()
  }
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_TestID'() cil managed {}
  .property instance int32 'TestID'()
  {
    .get instance int32 AnsurTypeLib.ITestElement::get_TestID()
  }
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_ID'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_ID'(int32 'value') cil managed {}
  .property instance int32 'ID'()
  {
    .get instance int32 AnsurTypeLib.ITestElement::get_ID()
    .set instance void AnsurTypeLib.ITestElement::set_ID(int32)
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.ITestElement 'get_Parent'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Parent'(class AnsurTypeLib.ITestElement 'value') cil managed {}
  .property instance class AnsurTypeLib.ITestElement 'Parent'()
  {
    .get instance class AnsurTypeLib.ITestElement AnsurTypeLib.ITestElement::get_Parent()
    .set instance void AnsurTypeLib.ITestElement::set_Parent(class AnsurTypeLib.ITestElement)
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IElementInfo 'get_Info'() cil managed {}
  .property instance class AnsurTypeLib.IElementInfo 'Info'()
  {
    .get instance class AnsurTypeLib.IElementInfo AnsurTypeLib.ITestElement::get_Info()
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IElementFilter 'get_Filter'() cil managed {}
  .property instance class AnsurTypeLib.IElementFilter 'Filter'()
  {
    .get instance class AnsurTypeLib.IElementFilter AnsurTypeLib.ITestElement::get_Filter()
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IResultData 'get_Result'() cil managed {}
  .property instance class AnsurTypeLib.IResultData 'Result'()
  {
    .get instance class AnsurTypeLib.IResultData AnsurTypeLib.ITestElement::get_Result()
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.ILimitData 'get_Limits'() cil managed {}
  .property instance class AnsurTypeLib.ILimitData 'Limits'()
  {
    .get instance class AnsurTypeLib.ILimitData AnsurTypeLib.ITestElement::get_Limits()
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IConfigData 'get_Configuration'() cil managed {}
  .property instance class AnsurTypeLib.IConfigData 'Configuration'()
  {
    .get instance class AnsurTypeLib.IConfigData AnsurTypeLib.ITestElement::get_Configuration()
  }
  .method public hidebysig newslot abstract virtual instance void 'Initialize'(string& 'sPlugInID', int32 'lTestID', int32 'lID') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.ITestElement 'Clone'() cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Perform'(class AnsurTypeLib.ITestSetup 'itsSetup') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Load'(class AnsurTypeLib.IXmlElement 'ixeIn', class AnsurTypeLib.IProgress 'iprLog') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'Save'(class AnsurTypeLib.IXmlDocument 'ixdOwner', int32 'lSaveMode') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'PrintReport'(class AnsurTypeLib.IAnsurReport 'iarReport', class AnsurTypeLib.ITestSetup 'itsSetup') cil managed {}
  .method public hidebysig newslot abstract virtual instance bool 'QuerySetParent'(class AnsurTypeLib.ITestElement 'iteParent') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Terminate'() cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'UpdateReferences'() cil managed {}
  .method public hidebysig newslot abstract virtual instance object 'GetMeasurementList'() cil managed {}
}
