// Stand-in for the host's type library (AnsurTypeLib): the host's report.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IAnsurReport
{
}
