// Stand-in for the host's type library (AnsurTypeLib): the result data of a test element.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IResultData
{
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IDialog 'CreateDialog'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance bool 'get_HasDialog'() cil managed {}
  .property instance bool 'HasDialog'()
  {
    .get instance bool AnsurTypeLib.IResultData::get_HasDialog()
  }
  .method public hidebysig newslot abstract virtual instance void 'Load'(class AnsurTypeLib.IXmlElement 'ixeIn', class AnsurTypeLib.IProgress 'iprLog') cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_MTIID'() cil managed {}
  .property instance int32 'MTIID'()
  {
    .get instance int32 AnsurTypeLib.IResultData::get_MTIID()
  }
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_MeasurementCount'() cil managed {}
  .property instance int32 'MeasurementCount'()
  {
    .get instance int32 AnsurTypeLib.IResultData::get_MeasurementCount()
  }
  .method public hidebysig newslot abstract virtual instance void 'PrintReport'(class AnsurTypeLib.IAnsurReport 'iarReport', class AnsurTypeLib.ITestSetup 'itsSetup') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'Save'(class AnsurTypeLib.IXmlDocument 'ixdOwner') cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IServiceRecord 'get_ServiceRecord'() cil managed {}
  .property instance class AnsurTypeLib.IServiceRecord 'ServiceRecord'()
  {
    .get instance class AnsurTypeLib.IServiceRecord AnsurTypeLib.IResultData::get_ServiceRecord()
  }
  .method public hidebysig newslot specialname abstract virtual instance valuetype AnsurTypeLib.EResultStatus 'get_Status'() cil managed {}
  .property instance valuetype AnsurTypeLib.EResultStatus 'Status'()
  {
    .get instance valuetype AnsurTypeLib.EResultStatus AnsurTypeLib.IResultData::get_Status()
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Comment'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Comment'(string& 'value') cil managed {}
  .property instance string 'Comment'()
  {
    .get instance string AnsurTypeLib.IResultData::get_Comment()
    .set instance void AnsurTypeLib.IResultData::set_Comment(string&)
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IMeasurement 'get_Measurement'(object 'vKey') cil managed {}
  .property instance class AnsurTypeLib.IMeasurement 'Measurement'(object)
  {
    .get instance class AnsurTypeLib.IMeasurement AnsurTypeLib.IResultData::get_Measurement(object)
  }
}
