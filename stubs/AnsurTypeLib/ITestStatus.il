// Stand-in for the host's type library (AnsurTypeLib): the status of a test run.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.ITestStatus
{
}
