// Stand-in for the host's type library (AnsurTypeLib): a file of the host's XML format.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IXmlMetronFile
{
  .method public hidebysig newslot abstract virtual instance void 'Load'(string 'fileName') cil managed {}
}
