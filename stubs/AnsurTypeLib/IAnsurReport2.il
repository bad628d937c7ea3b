// Stand-in for the host's type library (AnsurTypeLib): the second interface of the host's report.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IAnsurReport2 implements AnsurTypeLib.IAnsurReport
{
  .method public hidebysig newslot specialname abstract virtual instance uint32 'get_BrushColor'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_BrushColor'(uint32 'value') cil managed {}
  .property instance uint32 'BrushColor'()
  {
    .get instance uint32 AnsurTypeLib.IAnsurReport2::get_BrushColor()
    .set instance void AnsurTypeLib.IAnsurReport2::set_BrushColor(uint32)
  }
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_BrushStyle'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_BrushStyle'(int32 'value') cil managed {}
  .property instance int32 'BrushStyle'()
  {
    .get instance int32 AnsurTypeLib.IAnsurReport2::get_BrushStyle()
    .set instance void AnsurTypeLib.IAnsurReport2::set_BrushStyle(int32)
  }
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_CurrentX'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_CurrentX'(int32 'value') cil managed {}
  .property instance int32 'CurrentX'()
  {
    .get instance int32 AnsurTypeLib.IAnsurReport2::get_CurrentX()
    .set instance void AnsurTypeLib.IAnsurReport2::set_CurrentX(int32)
  }
  .method public hidebysig newslot abstract virtual instance void 'DrawRectangle'(int32 'x1', int32 'y1', int32 'x2', int32 'y2', [opt] int32 'iRoundX', [opt] int32 'iRoundY') cil managed
  {
    .param [5] = int32(0)
    .param [6] = int32(0)
  }
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_PenStyle'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_PenStyle'(int32 'value') cil managed {}
  .property instance int32 'PenStyle'()
  {
    .get instance int32 AnsurTypeLib.IAnsurReport2::get_PenStyle()
    .set instance void AnsurTypeLib.IAnsurReport2::set_PenStyle(int32)
  }
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_TextAngle'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_TextAngle'(int32 'value') cil managed {}
  .property instance int32 'TextAngle'()
  {
    .get instance int32 AnsurTypeLib.IAnsurReport2::get_TextAngle()
    .set instance void AnsurTypeLib.IAnsurReport2::set_TextAngle(int32)
  }
  .method public hidebysig newslot abstract virtual instance void 'TextBox'(string 'text', int32 'x1', int32 'y1', int32 'x2', int32 'y2', [opt] bool 'bFrame', [opt] bool 'bFill', [opt] bool 'bTranslate') cil managed
  {
    .param [6] = bool(false)
    .param [7] = bool(false)
    .param [8] = bool(false)
  }
}
