// Stand-in for the host's type library (AnsurTypeLib): the configuration data of a test element.
// Members are those the plug-in calls or implements.
// HasDialog is a plain property: 001's ConfigPresenter implements it in Visual Basic, which can't
// implement a ByRef-signature property; 013's CTestSetupClass implements it through an explicit
// extern accessor (IConfigData.HasDialog) beside its get_HasDialog method.
.class interface public abstract auto ansi AnsurTypeLib.IConfigData
{
  .method public hidebysig newslot specialname abstract virtual instance bool 'get_HasDialog'() cil managed {}
  .property instance bool 'HasDialog'()
  {
    .get instance bool AnsurTypeLib.IConfigData::get_HasDialog()
  }
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IConfigData 'Clone'() cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IDialog 'CreateDialog'() cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Load'(class AnsurTypeLib.IXmlElement 'ixeIn', class AnsurTypeLib.IProgress 'iprLog') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'Save'(class AnsurTypeLib.IXmlDocument 'ixdOwner') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'PrintReport'(class AnsurTypeLib.IAnsurReport 'imrReport') cil managed {}
}
