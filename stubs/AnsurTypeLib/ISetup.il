// Stand-in for the host's type library (AnsurTypeLib): the plug-in setup settings.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.ISetup
{
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IDialog 'CreateDialog'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance bool 'get_HasDialog'() cil managed {}
  .property instance bool 'HasDialog'()
  {
    .get instance bool AnsurTypeLib.ISetup::get_HasDialog()
  }
  .method public hidebysig newslot abstract virtual instance void 'RegLoad'(int32 'hKey', string& 'sRegKey') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'RegSave'(int32 'hKey', string& 'sRegKey') cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Settings'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Settings'(string& 'value') cil managed {}
  .property instance string 'Settings'()
  {
    .get instance string AnsurTypeLib.ISetup::get_Settings()
    .set instance void AnsurTypeLib.ISetup::set_Settings(string&)
  }
}
