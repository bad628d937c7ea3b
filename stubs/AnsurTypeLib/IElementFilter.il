// Stand-in for the host's type library (AnsurTypeLib): the filter of a test element.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IElementFilter
{
}
