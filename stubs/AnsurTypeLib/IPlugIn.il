// Stand-in for the host's type library (AnsurTypeLib): a plug-in as the host loads it.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IPlugIn
{
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.ISetup 'get_ControlPanel'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_ControlPanel'(class AnsurTypeLib.ISetup 'value') cil managed {}
  .property instance class AnsurTypeLib.ISetup 'ControlPanel'()
  {
    .get instance class AnsurTypeLib.ISetup AnsurTypeLib.IPlugIn::get_ControlPanel()
    .set instance void AnsurTypeLib.IPlugIn::set_ControlPanel(class AnsurTypeLib.ISetup)
  }
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_Flags'() cil managed {}
  .property instance int32 'Flags'()
  {
    .get instance int32 AnsurTypeLib.IPlugIn::get_Flags()
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_ID'() cil managed {}
  .property instance string 'ID'()
  {
    .get instance string AnsurTypeLib.IPlugIn::get_ID()
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Name'() cil managed {}
  .property instance string 'Name'()
  {
    .get instance string AnsurTypeLib.IPlugIn::get_Name()
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IMenu 'get_PlugInMenu'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_PlugInMenu'(class AnsurTypeLib.IMenu 'value') cil managed {}
  .property instance class AnsurTypeLib.IMenu 'PlugInMenu'()
  {
    .get instance class AnsurTypeLib.IMenu AnsurTypeLib.IPlugIn::get_PlugInMenu()
    .set instance void AnsurTypeLib.IPlugIn::set_PlugInMenu(class AnsurTypeLib.IMenu)
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.ISetup 'get_Setup'() cil managed {}
  .property instance class AnsurTypeLib.ISetup 'Setup'()
  {
    .get instance class AnsurTypeLib.ISetup AnsurTypeLib.IPlugIn::get_Setup()
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.ITestContainer 'get_Tests'() cil managed {}
  .property instance class AnsurTypeLib.ITestContainer 'Tests'()
  {
    .get instance class AnsurTypeLib.ITestContainer AnsurTypeLib.IPlugIn::get_Tests()
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Version'() cil managed {}
  .property instance string 'Version'()
  {
    .get instance string AnsurTypeLib.IPlugIn::get_Version()
  }
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IConfigData 'CreateDUTData'() cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.ITestElement 'CreateTest'(int32 'testId') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Initialize'(class AnsurTypeLib.IProgress 'progressObject') cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance class [stdole]stdole.StdPicture 'get_Icon'(int32 'testId', valuetype AnsurTypeLib.EImageSize 'imageSize', valuetype AnsurTypeLib.EImageColors 'imageColor') cil managed {}
  .property instance class [stdole]stdole.StdPicture 'Icon'(int32, valuetype AnsurTypeLib.EImageSize, valuetype AnsurTypeLib.EImageColors)
  {
    .get instance class [stdole]stdole.StdPicture AnsurTypeLib.IPlugIn::get_Icon(int32, valuetype AnsurTypeLib.EImageSize, valuetype AnsurTypeLib.EImageColors)
  }
}
