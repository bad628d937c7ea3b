// Stand-in for the host's type library (AnsurTypeLib): an element of the host's XML document.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IXmlElement
{
}
