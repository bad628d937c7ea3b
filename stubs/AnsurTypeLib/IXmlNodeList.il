// Stand-in for the host's type library (AnsurTypeLib): a node list of the host's XML document.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IXmlNodeList
{
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_length'() cil managed {}
  .property instance int32 'length'()
  {
    .get instance int32 AnsurTypeLib.IXmlNodeList::get_length()
  }
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'item'(int32 'index') cil managed {}
}
