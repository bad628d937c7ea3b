// Stand-in for the host's type library (AnsurTypeLib): a measurement of a result.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IMeasurement
{
  .method public hidebysig newslot abstract virtual instance string 'CreateReportBody'(class AnsurTypeLib.IAnsurReport 'iarReport') cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Description'() cil managed {}
  .property instance string 'Description'()
  {
    .get instance string AnsurTypeLib.IMeasurement::get_Description()
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Flags'() cil managed {}
  .property instance string 'Flags'()
  {
    .get instance string AnsurTypeLib.IMeasurement::get_Flags()
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Key'() cil managed {}
  .property instance string 'Key'()
  {
    .get instance string AnsurTypeLib.IMeasurement::get_Key()
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_LimitKey'() cil managed {}
  .property instance string 'LimitKey'()
  {
    .get instance string AnsurTypeLib.IMeasurement::get_LimitKey()
  }
  .method public hidebysig newslot abstract virtual instance void 'Load'(class AnsurTypeLib.IXmlElement 'ixeIn', class AnsurTypeLib.IProgress 'iprLog') cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance object 'get_PresetValue'() cil managed {}
  .property instance object 'PresetValue'()
  {
    .get instance object AnsurTypeLib.IMeasurement::get_PresetValue()
  }
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'Save'(class AnsurTypeLib.IXmlDocument 'ixdOwner') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'SetStatus'(valuetype AnsurTypeLib.EResultStatus 'ersStatus') cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance valuetype AnsurTypeLib.EResultStatus 'get_Status'() cil managed {}
  .property instance valuetype AnsurTypeLib.EResultStatus 'Status'()
  {
    .get instance valuetype AnsurTypeLib.EResultStatus AnsurTypeLib.IMeasurement::get_Status()
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_ToolTipText'() cil managed {}
  .property instance string 'ToolTipText'()
  {
    .get instance string AnsurTypeLib.IMeasurement::get_ToolTipText()
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Unit'() cil managed {}
  .property instance string 'Unit'()
  {
    .get instance string AnsurTypeLib.IMeasurement::get_Unit()
  }
  .method public hidebysig newslot specialname abstract virtual instance object 'get_value'() cil managed {}
  .property instance object 'value'()
  {
    .get instance object AnsurTypeLib.IMeasurement::get_value()
  }
  .method public hidebysig newslot specialname abstract virtual instance bool 'get_ValueChanged'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_ValueChanged'(bool 'value') cil managed {}
  .property instance bool 'ValueChanged'()
  {
    .get instance bool AnsurTypeLib.IMeasurement::get_ValueChanged()
    .set instance void AnsurTypeLib.IMeasurement::set_ValueChanged(bool)
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_ValueFormat'() cil managed {}
  .property instance string 'ValueFormat'()
  {
    .get instance string AnsurTypeLib.IMeasurement::get_ValueFormat()
  }
  .method public hidebysig newslot specialname abstract virtual instance valuetype AnsurTypeLib.EResultValueType 'get_ValueType'() cil managed {}
  .property instance valuetype AnsurTypeLib.EResultValueType 'ValueType'()
  {
    .get instance valuetype AnsurTypeLib.EResultValueType AnsurTypeLib.IMeasurement::get_ValueType()
  }
}
