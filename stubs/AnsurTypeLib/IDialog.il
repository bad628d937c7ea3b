// Stand-in for the host's type library (AnsurTypeLib): a dialog the host shows.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IDialog
{
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.ICallBack 'get_CallBack'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_CallBack'(class AnsurTypeLib.ICallBack 'value') cil managed {}
  .property instance class AnsurTypeLib.ICallBack 'CallBack'()
  {
    .get instance class AnsurTypeLib.ICallBack AnsurTypeLib.IDialog::get_CallBack()
    .set instance void AnsurTypeLib.IDialog::set_CallBack(class AnsurTypeLib.ICallBack)
  }
  .method public hidebysig newslot abstract virtual instance void 'Dock'(int32 'hWndParent') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Hide'() cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Initialize'(object 'vInData') cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance bool 'get_IsDocked'() cil managed {}
  .property instance bool 'IsDocked'()
  {
    .get instance bool AnsurTypeLib.IDialog::get_IsDocked()
  }
  .method public hidebysig newslot specialname abstract virtual instance bool 'get_Locked'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Locked'(bool 'value') cil managed {}
  .property instance bool 'Locked'()
  {
    .get instance bool AnsurTypeLib.IDialog::get_Locked()
    .set instance void AnsurTypeLib.IDialog::set_Locked(bool)
  }
  .method public hidebysig newslot abstract virtual instance void 'Move'(float32 'rLeft', float32 'rTop', float32 'rWidth', float32 'rHeight') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Refresh'() cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'SetFocus'() cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Show'([opt] int32 'lMode') cil managed
  {
    .param [1] = int32(0)
  }
  .method public hidebysig newslot abstract virtual instance void 'Undock'() cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Unload'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance bool 'get_Visible'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Visible'(bool 'value') cil managed {}
  .property instance bool 'Visible'()
  {
    .get instance bool AnsurTypeLib.IDialog::get_Visible()
    .set instance void AnsurTypeLib.IDialog::set_Visible(bool)
  }
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_hWnd'() cil managed {}
  .property instance int32 'hWnd'()
  {
    .get instance int32 AnsurTypeLib.IDialog::get_hWnd()
  }
}
