// Stand-in for the host's type library (AnsurTypeLib): the second interface of a limit.
// Members are those the plug-in calls or implements.
// A property whose own signature is ByRef (&) is used as a property from Visual Basic and
// implemented through its get_/set_ methods by the C# coclasses (see AnsurTypeLib.il).
.class interface public abstract auto ansi AnsurTypeLib.ILimit2
{
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.ILimitReference 'get_Reference'() cil managed {}
  .property instance class AnsurTypeLib.ILimitReference& 'Reference'()
  {
    .get instance class AnsurTypeLib.ILimitReference AnsurTypeLib.ILimit2::get_Reference()
  }
  .method public hidebysig newslot abstract virtual instance void 'UpdateReference'(class AnsurTypeLib.ITestElement 'iteOwner') cil managed {}
}
