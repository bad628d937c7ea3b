// Stand-in for the host's type library (AnsurTypeLib): the limit data of a test element.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.ILimitData
{
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.ILimitData 'Clone'() cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IDialog 'CreateDialog'() cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IStandard 'CreateStandard'(string& 'alphaName', string& 'completeName') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IStandardColl 'FindFailedStandards'(class AnsurTypeLib.IMeasurement 'measurement', class AnsurTypeLib.IStandardColl 'standardColl') cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance bool 'get_HasDialog'() cil managed {}
  .property instance bool 'HasDialog'()
  {
    .get instance bool AnsurTypeLib.ILimitData::get_HasDialog()
  }
  .method public hidebysig newslot abstract virtual instance void 'Load'(class AnsurTypeLib.IXmlElement 'xmlObject', class AnsurTypeLib.IProgress 'progress') cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.ITestElement 'get_Owner'() cil managed {}
  .property instance class AnsurTypeLib.ITestElement 'Owner'()
  {
    .get instance class AnsurTypeLib.ITestElement AnsurTypeLib.ILimitData::get_Owner()
  }
  .method public hidebysig newslot abstract virtual instance void 'PrintReport'(class AnsurTypeLib.IAnsurReport 'report', class AnsurTypeLib.ITestSetup 'testSetup') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'Save'(class AnsurTypeLib.IXmlDocument 'xmlDocument') cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IStandardColl 'get_Standards'() cil managed {}
  .property instance class AnsurTypeLib.IStandardColl 'Standards'()
  {
    .get instance class AnsurTypeLib.IStandardColl AnsurTypeLib.ILimitData::get_Standards()
  }
  .method public hidebysig newslot abstract virtual instance void 'UpdateLimits'(class AnsurTypeLib.IProgress 'progress') cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Description'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Description'(string& 'value') cil managed {}
  .property instance string 'Description'()
  {
    .get instance string AnsurTypeLib.ILimitData::get_Description()
    .set instance void AnsurTypeLib.ILimitData::set_Description(string&)
  }
}
