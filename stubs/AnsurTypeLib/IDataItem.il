// Stand-in for the host's type library (AnsurTypeLib): a named data item.
// Members are those the plug-in calls or implements.
// A property whose own signature says object while its accessors take another type is used
// as a property from Visual Basic and implemented through its get_/set_ methods by the C#
// coclasses (see AnsurTypeLib.il).
.class interface public abstract auto ansi AnsurTypeLib.IDataItem
{
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Name'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Name'(string& 'value') cil managed {}
  .property instance string 'Name'()
  {
    .get instance string AnsurTypeLib.IDataItem::get_Name()
    .set instance void AnsurTypeLib.IDataItem::set_Name(string&)
  }
  .method public hidebysig newslot specialname abstract virtual instance int16 'get_Order'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Order'(int16 'value') cil managed {}
  .property instance object 'Order'()
  {
    .get instance int16 AnsurTypeLib.IDataItem::get_Order()
    .set instance void AnsurTypeLib.IDataItem::set_Order(int16)
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Caption'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Caption'(string& 'value') cil managed {}
  .property instance string 'Caption'()
  {
    .get instance string AnsurTypeLib.IDataItem::get_Caption()
    .set instance void AnsurTypeLib.IDataItem::set_Caption(string&)
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_data'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_data'(string& 'value') cil managed {}
  .property instance string 'data'()
  {
    .get instance string AnsurTypeLib.IDataItem::get_data()
    .set instance void AnsurTypeLib.IDataItem::set_data(string&)
  }
  .method public hidebysig newslot specialname abstract virtual instance bool 'get_Required'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Required'(bool 'value') cil managed {}
  .property instance object 'Required'()
  {
    .get instance bool AnsurTypeLib.IDataItem::get_Required()
    .set instance void AnsurTypeLib.IDataItem::set_Required(bool)
  }
  .method public hidebysig newslot specialname abstract virtual instance bool 'get_IsKey'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_IsKey'(bool 'value') cil managed {}
  .property instance object 'IsKey'()
  {
    .get instance bool AnsurTypeLib.IDataItem::get_IsKey()
    .set instance void AnsurTypeLib.IDataItem::set_IsKey(bool)
  }
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IDataItem 'Clone'() cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Load'(class AnsurTypeLib.IXmlElement 'ixeIn') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'Save'(class AnsurTypeLib.IXmlDocument 'ixdOwner') cil managed {}
}
