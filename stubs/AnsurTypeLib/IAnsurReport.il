// Stand-in for the host's type library (AnsurTypeLib): the host's report.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IAnsurReport
{
  .method public hidebysig newslot abstract virtual instance void 'AddTable'(string 'columnFormat', string 'rowFormat', string 'cellFormat') cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_CurrentY'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_CurrentY'(int32 'value') cil managed {}
  .property instance int32 'CurrentY'()
  {
    .get instance int32 AnsurTypeLib.IAnsurReport::get_CurrentY()
    .set instance void AnsurTypeLib.IAnsurReport::set_CurrentY(int32)
  }
  .method public hidebysig newslot abstract virtual instance void 'DrawLine'(int32 'x1', int32 'y1', int32 'x2', int32 'y2') cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance object 'get_Font'() cil managed {}
  .property instance object 'Font'()
  {
    .get instance object AnsurTypeLib.IAnsurReport::get_Font()
  }
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_IncludeFlag'() cil managed {}
  .property instance int32 'IncludeFlag'()
  {
    .get instance int32 AnsurTypeLib.IAnsurReport::get_IncludeFlag()
  }
  .method public hidebysig newslot abstract virtual instance void 'NewPage'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_PageBottom'() cil managed {}
  .property instance int32 'PageBottom'()
  {
    .get instance int32 AnsurTypeLib.IAnsurReport::get_PageBottom()
  }
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_PageLeft'() cil managed {}
  .property instance int32 'PageLeft'()
  {
    .get instance int32 AnsurTypeLib.IAnsurReport::get_PageLeft()
  }
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_PageRight'() cil managed {}
  .property instance int32 'PageRight'()
  {
    .get instance int32 AnsurTypeLib.IAnsurReport::get_PageRight()
  }
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_PageWidth'(valuetype AnsurTypeLib.EAnsurReportTextStyle 'eStyle') cil managed {}
  .property instance int32 'PageWidth'(valuetype AnsurTypeLib.EAnsurReportTextStyle)
  {
    .get instance int32 AnsurTypeLib.IAnsurReport::get_PageWidth(valuetype AnsurTypeLib.EAnsurReportTextStyle)
  }
  .method public hidebysig newslot specialname abstract virtual instance valuetype AnsurTypeLib.EAnsurReportType 'get_ReportType'() cil managed {}
  .property instance valuetype AnsurTypeLib.EAnsurReportType 'ReportType'()
  {
    .get instance valuetype AnsurTypeLib.EAnsurReportType AnsurTypeLib.IAnsurReport::get_ReportType()
  }
  .method public hidebysig newslot specialname abstract virtual instance valuetype AnsurTypeLib.EAnsurReportTextStyle 'get_Style'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Style'(valuetype AnsurTypeLib.EAnsurReportTextStyle 'value') cil managed {}
  .property instance valuetype AnsurTypeLib.EAnsurReportTextStyle 'Style'()
  {
    .get instance valuetype AnsurTypeLib.EAnsurReportTextStyle AnsurTypeLib.IAnsurReport::get_Style()
    .set instance void AnsurTypeLib.IAnsurReport::set_Style(valuetype AnsurTypeLib.EAnsurReportTextStyle)
  }
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_TableBorder'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_TableBorder'(int32 'value') cil managed {}
  .property instance int32 'TableBorder'()
  {
    .get instance int32 AnsurTypeLib.IAnsurReport::get_TableBorder()
    .set instance void AnsurTypeLib.IAnsurReport::set_TableBorder(int32)
  }
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_TablePen'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_TablePen'(int32 'value') cil managed {}
  .property instance int32 'TablePen'()
  {
    .get instance int32 AnsurTypeLib.IAnsurReport::get_TablePen()
    .set instance void AnsurTypeLib.IAnsurReport::set_TablePen(int32)
  }
  .method public hidebysig newslot specialname abstract virtual instance valuetype AnsurTypeLib.EAnsurTextAlign 'get_TextAlign'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_TextAlign'(valuetype AnsurTypeLib.EAnsurTextAlign 'value') cil managed {}
  .property instance valuetype AnsurTypeLib.EAnsurTextAlign 'TextAlign'()
  {
    .get instance valuetype AnsurTypeLib.EAnsurTextAlign AnsurTypeLib.IAnsurReport::get_TextAlign()
    .set instance void AnsurTypeLib.IAnsurReport::set_TextAlign(valuetype AnsurTypeLib.EAnsurTextAlign)
  }
  .method public hidebysig newslot abstract virtual instance int32 'TextHeight'(string 'text') cil managed {}
  .method public hidebysig newslot abstract virtual instance int32 'TextWidth'(string 'text') cil managed {}
  .method public hidebysig newslot abstract virtual instance string 'Translate'(string 'sPlugInID', string 'sTxt', [opt] object[] 'vParams') cil managed {}
}
