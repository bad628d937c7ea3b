// Stand-in for the host's type library (AnsurTypeLib): a service activity.
// Members are those the plug-in calls or implements.
// A property whose own signature says object while its accessors take another type is used
// as a property from Visual Basic and implemented through its get_/set_ methods by the C#
// coclasses (see AnsurTypeLib.il).
.class interface public abstract auto ansi AnsurTypeLib.IActivity
{
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Activity'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Activity'(string& 'value') cil managed {}
  .property instance string 'Activity'()
  {
    .get instance string AnsurTypeLib.IActivity::get_Activity()
    .set instance void AnsurTypeLib.IActivity::set_Activity(string&)
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_ServiceEv'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_ServiceEv'(string& 'value') cil managed {}
  .property instance string 'ServiceEv'()
  {
    .get instance string AnsurTypeLib.IActivity::get_ServiceEv()
    .set instance void AnsurTypeLib.IActivity::set_ServiceEv(string&)
  }
  .method public hidebysig newslot specialname abstract virtual instance bool 'get_SelectAll'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_SelectAll'(bool 'value') cil managed {}
  .property instance object 'SelectAll'()
  {
    .get instance bool AnsurTypeLib.IActivity::get_SelectAll()
    .set instance void AnsurTypeLib.IActivity::set_SelectAll(bool)
  }
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IActivity 'Clone'() cil managed {}
  .method public hidebysig newslot abstract virtual instance bool 'Compare'(class AnsurTypeLib.IActivity 'iaCmp') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Load'(class AnsurTypeLib.IXmlElement 'ixeIn') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'Save'(class AnsurTypeLib.IXmlDocument 'ixdOwner') cil managed {}
}
