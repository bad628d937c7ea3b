// Stand-in for the host's type library (AnsurTypeLib): the second interface of a collection of standards.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IStandardColl2
{
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IStandardColl 'FindFailedStandards'(class AnsurTypeLib.IMeasurement 'ime', class AnsurTypeLib.IStandardColl 'iscSel') cil managed {}
}
