// Stand-in for the host's type library (AnsurTypeLib): the information of a test element.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IElementInfo
{
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Name'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Name'(string 'value') cil managed {}
  .property instance string 'Name'()
  {
    .get instance string AnsurTypeLib.IElementInfo::get_Name()
    .set instance void AnsurTypeLib.IElementInfo::set_Name(string)
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Description'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Description'(string 'value') cil managed {}
  .property instance string 'Description'()
  {
    .get instance string AnsurTypeLib.IElementInfo::get_Description()
    .set instance void AnsurTypeLib.IElementInfo::set_Description(string)
  }
}
