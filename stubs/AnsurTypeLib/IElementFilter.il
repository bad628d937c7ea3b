// Stand-in for the host's type library (AnsurTypeLib): the filter of a test element.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IElementFilter
{
  .method public hidebysig newslot specialname abstract virtual instance valuetype AnsurTypeLib.EServiceRecordOption 'get_ServiceRecordOptions'() cil managed {}
  .property instance valuetype AnsurTypeLib.EServiceRecordOption 'ServiceRecordOptions'()
  {
    .get instance valuetype AnsurTypeLib.EServiceRecordOption AnsurTypeLib.IElementFilter::get_ServiceRecordOptions()
  }
}
