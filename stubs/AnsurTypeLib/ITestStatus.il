// Stand-in for the host's type library (AnsurTypeLib): the status of a test run.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.ITestStatus
{
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_PerformedCount'() cil managed {}
  .property instance int32 'PerformedCount'()
  {
    .get instance int32 AnsurTypeLib.ITestStatus::get_PerformedCount()
  }
}
