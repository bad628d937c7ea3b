// Stand-in for the host's type library (AnsurTypeLib): the information of a test element.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IElementInfo
{
}
