// Stand-in for the host's type library (AnsurTypeLib): the setup of the test run the host hands to the plug-in.
// Members are those the plug-in calls or implements.
// Action is a plain property: Visual Basic assigns it (001); 013's CTestSetupClass implements it
// through an explicit extern accessor.
// A property whose own signature says object while its accessors take another type is used
// as a property from Visual Basic and implemented through its get_/set_ methods by the C#
// coclasses (see AnsurTypeLib.il).
.class interface public abstract auto ansi AnsurTypeLib.ITestSetup
{
  .method public hidebysig newslot specialname abstract virtual instance valuetype AnsurTypeLib.ETestAction 'get_Action'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Action'(valuetype AnsurTypeLib.ETestAction 'value') cil managed {}
  .property instance valuetype AnsurTypeLib.ETestAction 'Action'()
  {
    .get instance valuetype AnsurTypeLib.ETestAction AnsurTypeLib.ITestSetup::get_Action()
    .set instance void AnsurTypeLib.ITestSetup::set_Action(valuetype AnsurTypeLib.ETestAction)
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IItemCollection 'get_DUTInfo'() cil managed {}
  .property instance object 'DUTInfo'()
  {
    .get instance class AnsurTypeLib.IItemCollection AnsurTypeLib.ITestSetup::get_DUTInfo()
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IItemCollection 'get_DocLinks'() cil managed {}
  .property instance object 'DocLinks'()
  {
    .get instance class AnsurTypeLib.IItemCollection AnsurTypeLib.ITestSetup::get_DocLinks()
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IMTIDataColl 'get_TestInstruments'() cil managed {}
  .property instance object 'TestInstruments'()
  {
    .get instance class AnsurTypeLib.IMTIDataColl AnsurTypeLib.ITestSetup::get_TestInstruments()
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IActivities 'get_SelectedActivities'() cil managed {}
  .property instance object 'SelectedActivities'()
  {
    .get instance class AnsurTypeLib.IActivities AnsurTypeLib.ITestSetup::get_SelectedActivities()
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IStandardColl 'get_SelectedStandards'() cil managed {}
  .property instance object 'SelectedStandards'()
  {
    .get instance class AnsurTypeLib.IStandardColl AnsurTypeLib.ITestSetup::get_SelectedStandards()
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.ITestStatus 'get_Status'() cil managed {}
  .property instance object 'Status'()
  {
    .get instance class AnsurTypeLib.ITestStatus AnsurTypeLib.ITestSetup::get_Status()
  }
  .method public hidebysig newslot abstract virtual instance bool 'IsApplicable'(class AnsurTypeLib.ITestElement 'iteCurrent') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IConfigData 'GetDUTData'(string& 'sPlugInID') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Register'(class AnsurTypeLib.ITestElement 'iteCurrent') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Reset'() cil managed {}
}
