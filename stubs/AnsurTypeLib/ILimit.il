// Stand-in for the host's type library (AnsurTypeLib): a limit of a standard (high and low side).
// Members are those the plug-in calls or implements.
// A property whose own signature says object while its accessors take another type is used
// as a property from Visual Basic and implemented through its get_/set_ methods by the C#
// coclasses (see AnsurTypeLib.il).
.class interface public abstract auto ansi AnsurTypeLib.ILimit
{
  .custom instance void [mscorlib]System.Reflection.DefaultMemberAttribute::.ctor(string) = ( 01 00 05 76 61 6C 75 65 00 00 )
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Key'() cil managed {}
  .property instance object 'Key'()
  {
    .get instance string AnsurTypeLib.ILimit::get_Key()
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Unit'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Unit'(string& 'value') cil managed {}
  .property instance string 'Unit'()
  {
    .get instance string AnsurTypeLib.ILimit::get_Unit()
    .set instance void AnsurTypeLib.ILimit::set_Unit(string&)
  }
  .method public hidebysig newslot specialname abstract virtual instance valuetype AnsurTypeLib.ELimitType 'get_LimitType'() cil managed {}
  .method public hidebysig newslot specialname abstract virtual instance void 'set_LimitType'(valuetype AnsurTypeLib.ELimitType 'value') cil managed {}
  .property instance object 'LimitType'()
  {
    .get instance valuetype AnsurTypeLib.ELimitType AnsurTypeLib.ILimit::get_LimitType()
    .set instance void AnsurTypeLib.ILimit::set_LimitType(valuetype AnsurTypeLib.ELimitType)
  }
  .method public hidebysig newslot specialname abstract virtual instance float32 'get_value'([opt] valuetype AnsurTypeLib.ELimitValueType 'elvHiLo') cil managed
  {
    .param [1] = int32(0)
  }
  .method public hidebysig newslot specialname abstract virtual instance void 'set_value'([opt] valuetype AnsurTypeLib.ELimitValueType 'elvHiLo', float32 'value') cil managed
  {
    .param [1] = int32(0)
  }
  .property instance object 'value'(valuetype AnsurTypeLib.ELimitValueType)
  {
    .get instance float32 AnsurTypeLib.ILimit::get_value(valuetype AnsurTypeLib.ELimitValueType)
    .set instance void AnsurTypeLib.ILimit::set_value(valuetype AnsurTypeLib.ELimitValueType, float32)
  }
  .method public hidebysig newslot specialname abstract virtual instance bool 'get_Defined'([opt] valuetype AnsurTypeLib.ELimitValueType 'evtHiLo') cil managed
  {
    .param [1] = int32(0)
  }
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Defined'([opt] valuetype AnsurTypeLib.ELimitValueType 'evtHiLo', bool 'value') cil managed
  {
    .param [1] = int32(0)
  }
  .property instance bool 'Defined'(valuetype AnsurTypeLib.ELimitValueType)
  {
    .get instance bool AnsurTypeLib.ILimit::get_Defined(valuetype AnsurTypeLib.ELimitValueType)
    .set instance void AnsurTypeLib.ILimit::set_Defined(valuetype AnsurTypeLib.ELimitValueType, bool)
  }
  .method public hidebysig newslot specialname abstract virtual instance float32 'get_Argument'([opt] valuetype AnsurTypeLib.ELimitValueType 'evtHiLo') cil managed
  {
    .param [1] = int32(0)
  }
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Argument'([opt] valuetype AnsurTypeLib.ELimitValueType 'evtHiLo', float32 'value') cil managed
  {
    .param [1] = int32(0)
  }
  .property instance float32 'Argument'(valuetype AnsurTypeLib.ELimitValueType)
  {
    .get instance float32 AnsurTypeLib.ILimit::get_Argument(valuetype AnsurTypeLib.ELimitValueType)
    .set instance void AnsurTypeLib.ILimit::set_Argument(valuetype AnsurTypeLib.ELimitValueType, float32)
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_Operand'([opt] valuetype AnsurTypeLib.ELimitValueType 'evtHiLo') cil managed
  {
    .param [1] = int32(0)
  }
  .method public hidebysig newslot specialname abstract virtual instance void 'set_Operand'([opt] valuetype AnsurTypeLib.ELimitValueType 'evtHiLo', string& 'value') cil managed
  {
    .param [1] = int32(0)
  }
  .property instance string 'Operand'(valuetype AnsurTypeLib.ELimitValueType)
  {
    .get instance string AnsurTypeLib.ILimit::get_Operand(valuetype AnsurTypeLib.ELimitValueType)
    .set instance void AnsurTypeLib.ILimit::set_Operand(valuetype AnsurTypeLib.ELimitValueType, string&)
  }
  .method public hidebysig newslot abstract virtual instance void 'Initialize'(string& 'sKey', [opt] string& 'sUnit', [opt] string& 'sHiValue', [opt] string& 'sLoValue') cil managed
  {
    .param [2] = ""
    .param [3] = ""
    .param [4] = ""
  }
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.ILimit 'Clone'() cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Load'(class AnsurTypeLib.IXmlElement 'ixeIn', class AnsurTypeLib.IProgress 'iprLog') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'Save'(class AnsurTypeLib.IXmlDocument 'ixdOwner') cil managed {}
  .method public hidebysig newslot abstract virtual instance valuetype AnsurTypeLib.EResultStatus 'TestValue'(float32 'rValue', [opt] object 'vPresetValue') cil managed {}
}
