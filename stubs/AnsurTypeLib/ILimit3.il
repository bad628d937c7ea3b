// Stand-in for the host's type library (AnsurTypeLib): the third interface of a limit.
// Members are those the plug-in calls or implements.
// A property whose own signature says object while its accessors take another type is used
// as a property from Visual Basic and implemented through its get_/set_ methods by the C#
// coclasses (see AnsurTypeLib.il).
.class interface public abstract auto ansi AnsurTypeLib.ILimit3
{
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.IConverter 'get_Converter'() cil managed {}
  .property instance object 'Converter'()
  {
    .get instance class AnsurTypeLib.IConverter AnsurTypeLib.ILimit3::get_Converter()
  }
  .method public hidebysig newslot specialname abstract virtual instance string 'get_InternalUnit'() cil managed {}
  .property instance object 'InternalUnit'()
  {
    .get instance string AnsurTypeLib.ILimit3::get_InternalUnit()
  }
  .method public hidebysig newslot abstract virtual instance void 'Initialize'(class AnsurTypeLib.IConverter& 'icvConverter', string& 'sInternalUnit') cil managed {}
  .method public hidebysig newslot abstract virtual instance float32 'CalculateLimitValue'(float32 'rPreset', valuetype AnsurTypeLib.ELimitValueType 'elvHiLo') cil managed {}
}
