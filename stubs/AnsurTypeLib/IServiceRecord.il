// Stand-in for the host's type library (AnsurTypeLib): the service record of a result.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IServiceRecord
{
  .method public hidebysig newslot specialname abstract virtual instance string 'get_CompleteRecord'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_CompleteRecord'(string& 'value') cil managed {}
  .property instance string 'CompleteRecord'()
  {
    .get instance string AnsurTypeLib.IServiceRecord::get_CompleteRecord()
    .set instance void AnsurTypeLib.IServiceRecord::set_CompleteRecord(string&)
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_ID'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_ID'(string& 'value') cil managed {}
  .property instance string 'ID'()
  {
    .get instance string AnsurTypeLib.IServiceRecord::get_ID()
    .set instance void AnsurTypeLib.IServiceRecord::set_ID(string&)
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Status'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Status'(string& 'value') cil managed {}
  .property instance string 'Status'()
  {
    .get instance string AnsurTypeLib.IServiceRecord::get_Status()
    .set instance void AnsurTypeLib.IServiceRecord::set_Status(string&)
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_value'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_value'(string& 'value') cil managed {}
  .property instance string 'value'()
  {
    .get instance string AnsurTypeLib.IServiceRecord::get_value()
    .set instance void AnsurTypeLib.IServiceRecord::set_value(string&)
  }
  .method public hidebysig newslot abstract virtual instance void 'Initialize'(class AnsurTypeLib.IElementFilter 'iefFilter', string& 'sStatus', string& 'sValues') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IServiceRecord 'Clone'() cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Load'(class AnsurTypeLib.IXmlElement 'ixeIn', class AnsurTypeLib.IProgress 'iprLog') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'Save'(class AnsurTypeLib.IXmlDocument 'ixdOwner') cil managed {}
}
