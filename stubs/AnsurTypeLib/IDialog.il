// Stand-in for the host's type library (AnsurTypeLib): a dialog the host shows.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IDialog
{
}
