// Stand-in for the host's type library (AnsurTypeLib): the second interface of a limit.
// Members are those the plug-in calls or implements.
// A property whose own signature says object while its accessors take another type is used
// as a property from Visual Basic and implemented through its get_/set_ methods by the C#
// coclasses (see AnsurTypeLib.il).
.class interface public abstract auto ansi AnsurTypeLib.ILimit2
{
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.ILimitReference 'get_Reference'() cil managed {}
  .property instance object 'Reference'()
  {
    .get instance class AnsurTypeLib.ILimitReference AnsurTypeLib.ILimit2::get_Reference()
  }
  .method public hidebysig newslot abstract virtual instance void 'UpdateReference'(class AnsurTypeLib.ITestElement 'iteOwner') cil managed {}
}
