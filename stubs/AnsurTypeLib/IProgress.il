// Stand-in for the host's type library (AnsurTypeLib): the host's progress and log object.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IProgress
{
}
