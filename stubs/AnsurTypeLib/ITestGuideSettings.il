// Stand-in for the host's type library (AnsurTypeLib): the settings of the test guide window.
// Members are those the plug-in calls or implements.
// A property whose own signature says object while its accessors take another type is used
// as a property from Visual Basic and implemented through its get_/set_ methods by the C#
// coclasses (see AnsurTypeLib.il).
.class interface public abstract auto ansi AnsurTypeLib.ITestGuideSettings
{
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_EnableButton'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_EnableButton'(int32 'value') cil managed {}
  .property instance object 'EnableButton'()
  {
    .get instance int32 AnsurTypeLib.ITestGuideSettings::get_EnableButton()
    .set instance void AnsurTypeLib.ITestGuideSettings::set_EnableButton(int32)
  }
  .method public hidebysig newslot specialname abstract virtual instance bool 'get_AllowResize'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_AllowResize'(bool 'value') cil managed {}
  .property instance object 'AllowResize'()
  {
    .get instance bool AnsurTypeLib.ITestGuideSettings::get_AllowResize()
    .set instance void AnsurTypeLib.ITestGuideSettings::set_AllowResize(bool)
  }
  .method public hidebysig newslot specialname abstract virtual instance bool 'get_ShowMaximized'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_ShowMaximized'(bool 'value') cil managed {}
  .property instance object 'ShowMaximized'()
  {
    .get instance bool AnsurTypeLib.ITestGuideSettings::get_ShowMaximized()
    .set instance void AnsurTypeLib.ITestGuideSettings::set_ShowMaximized(bool)
  }
  .method public hidebysig newslot specialname abstract virtual instance bool 'get_AlwaysOnTop'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_AlwaysOnTop'(bool 'value') cil managed {}
  .property instance object 'AlwaysOnTop'()
  {
    .get instance bool AnsurTypeLib.ITestGuideSettings::get_AlwaysOnTop()
    .set instance void AnsurTypeLib.ITestGuideSettings::set_AlwaysOnTop(bool)
  }
  .method public hidebysig newslot abstract virtual instance void 'Load'(class AnsurTypeLib.IXmlElement 'ixeIn', class AnsurTypeLib.IProgress 'iprLog') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'Save'(class AnsurTypeLib.IXmlDocument 'ixdOwner') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.ITestGuideSettings 'Clone'() cil managed {}
}
