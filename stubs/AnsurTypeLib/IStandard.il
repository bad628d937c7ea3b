// Stand-in for the host's type library (AnsurTypeLib): a standard: a named set of limits.
// Members are those the plug-in calls or implements.
// A property whose own signature says object while its accessors take another type is used
// as a property from Visual Basic and implemented through its get_/set_ methods by the C#
// coclasses (see AnsurTypeLib.il).
.class interface public abstract auto ansi AnsurTypeLib.IStandard
{
  .method public hidebysig newslot specialname abstract virtual instance string 'get_AlphaName'() cil managed {}
  .property instance object 'AlphaName'()
  {
    .get instance string AnsurTypeLib.IStandard::get_AlphaName()
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_CompleteName'() cil managed {}
  .property instance object 'CompleteName'()
  {
    .get instance string AnsurTypeLib.IStandard::get_CompleteName()
  }
  .method public hidebysig newslot specialname abstract virtual instance valuetype AnsurTypeLib.EStandardType 'get_StandardType'() cil managed {}
  .property instance object 'StandardType'()
  {
    .get instance valuetype AnsurTypeLib.EStandardType AnsurTypeLib.IStandard::get_StandardType()
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.ILimitColl 'get_Limits'() cil managed {}
  .property instance object 'Limits'()
  {
    .get instance class AnsurTypeLib.ILimitColl AnsurTypeLib.IStandard::get_Limits()
  }
  .method public hidebysig newslot abstract virtual instance void 'Initialize'(string& 'sAlphaName', string& 'sCompleteName', [opt] valuetype AnsurTypeLib.EStandardType 'estType') cil managed
  {
    .param [3] = int32(0)
  }
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IStandard 'Clone'() cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Load'(class AnsurTypeLib.IXmlElement 'ixeIn', class AnsurTypeLib.IProgress 'iprLog') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IXmlElement 'Save'(class AnsurTypeLib.IXmlDocument 'ixdOwner') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'AddLimit'(class AnsurTypeLib.ILimit 'ilmNewLimit') cil managed {}
  .method public hidebysig newslot abstract virtual instance valuetype AnsurTypeLib.EResultStatus 'TestLimits'(string& 'sKey', float32 'rValue', [opt] object 'vPresetValue') cil managed {}
}
