// Stand-in for the host's type library (AnsurTypeLib): the plug-in's menu in the host.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IMenu
{
}
