// Stand-in for the host's type library (AnsurTypeLib): an element of the host's XML document.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IXmlElement
{
  .method public hidebysig newslot specialname abstract virtual instance string 'get_tagName'() cil managed {}
  .property instance string 'tagName'()
  {
    .get instance string AnsurTypeLib.IXmlElement::get_tagName()
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_nodeName'() cil managed {}
  .property instance string 'nodeName'()
  {
    .get instance string AnsurTypeLib.IXmlElement::get_nodeName()
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Text'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Text'(string 'value') cil managed {}
  .property instance string 'Text'()
  {
    .get instance string AnsurTypeLib.IXmlElement::get_Text()
    .set instance void AnsurTypeLib.IXmlElement::set_Text(string)
  }
  .method public hidebysig newslot abstract virtual instance string 'getAttribute'(string 'name') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'setAttribute'(string 'name', object 'value') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'FindFirst'(string 'tagName', [opt] object 'vRecursive') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'AppendTextElement'(string 'tagName', object 'value') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'appendChild'(class AnsurTypeLib.IXmlElement 'newChild') cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IXmlNodeList 'get_childNodes'() cil managed {}
  .property instance class AnsurTypeLib.IXmlNodeList 'childNodes'()
  {
    .get instance class AnsurTypeLib.IXmlNodeList AnsurTypeLib.IXmlElement::get_childNodes()
  }
  .method public hidebysig newslot abstract virtual instance bool 'hasChildNodes'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IXmlDocument 'get_ownerDocument'() cil managed {}
  .property instance class AnsurTypeLib.IXmlDocument 'ownerDocument'()
  {
    .get instance class AnsurTypeLib.IXmlDocument AnsurTypeLib.IXmlElement::get_ownerDocument()
  }
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlNodeList 'getElementsByTagName'(string 'tagName') cil managed {}
}
