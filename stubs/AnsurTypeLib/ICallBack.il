// Stand-in for the host's type library (AnsurTypeLib): the host's call-back object.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.ICallBack
{
  .method public hidebysig newslot abstract virtual instance void 'SendEvent'(string& 'sEventName', [opt] object[]& 'vEventData') cil managed {}
}
