// Stand-in for the host's type library (AnsurTypeLib): the host's XML document.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IXmlDocument
{
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'createElement'(string 'tagName') cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IXmlElement 'get_documentElement'() cil managed {}
  .property instance class AnsurTypeLib.IXmlElement 'documentElement'()
  {
    .get instance class AnsurTypeLib.IXmlElement AnsurTypeLib.IXmlDocument::get_documentElement()
  }
}
