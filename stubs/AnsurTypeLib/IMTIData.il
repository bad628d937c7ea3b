// Stand-in for the host's type library (AnsurTypeLib): the identity data of a test instrument.
// Members are those the plug-in calls or implements.
// A property whose own signature says object while its accessors take another type is used
// as a property from Visual Basic and implemented through its get_/set_ methods by the C#
// coclasses (see AnsurTypeLib.il).
.class interface public abstract auto ansi AnsurTypeLib.IMTIData
{
  .method public hidebysig newslot specialname abstract virtual instance string 'get_PlugInID'() cil managed {}
  .property instance object 'PlugInID'()
  {
    .get instance string AnsurTypeLib.IMTIData::get_PlugInID()
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_SerialNo'() cil managed {}
  .property instance object 'SerialNo'()
  {
    .get instance string AnsurTypeLib.IMTIData::get_SerialNo()
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_FWVersion'() cil managed {}
  .property instance object 'FWVersion'()
  {
    .get instance string AnsurTypeLib.IMTIData::get_FWVersion()
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_MTIType'() cil managed {}
  .property instance object 'MTIType'()
  {
    .get instance string AnsurTypeLib.IMTIData::get_MTIType()
  }
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_MTIID'() cil managed {}
  .property instance object 'MTIID'()
  {
    .get instance int32 AnsurTypeLib.IMTIData::get_MTIID()
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IItemCollection 'get_CustomData'() cil managed {}
  .property instance object 'CustomData'()
  {
    .get instance class AnsurTypeLib.IItemCollection AnsurTypeLib.IMTIData::get_CustomData()
  }
  .method public hidebysig newslot abstract virtual instance void 'Initialize'(string& 'sPlugInID', int32 'iMTIID') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'StoreMTIData'(string& 'sType', string& 'sSerialNo', string& 'sVersion') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IDataItem 'AddCustomData'(string& 'sItemName', string& 'sData') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Load'(class AnsurTypeLib.IXmlElement 'ixeIn', class AnsurTypeLib.IProgress 'iprLog') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'Save'(class AnsurTypeLib.IXmlDocument 'ixdOwner') cil managed {}
}
