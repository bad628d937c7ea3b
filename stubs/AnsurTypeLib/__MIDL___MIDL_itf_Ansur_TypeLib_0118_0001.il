// Stand-in for the host's type library (AnsurTypeLib): the MIDL-named enum of the error kind; its two spellings share one value.
// Members are those the plug-in calls or implements.
.class public auto ansi sealed AnsurTypeLib.__MIDL___MIDL_itf_Ansur_TypeLib_0118_0001 extends [mscorlib]System.Enum
{
  .field public specialname rtspecialname int32 value__
  .field public static literal valuetype AnsurTypeLib.__MIDL___MIDL_itf_Ansur_TypeLib_0118_0001 'ERROR_KIND_CUSTOM' = int32(0)
  .field public static literal valuetype AnsurTypeLib.__MIDL___MIDL_itf_Ansur_TypeLib_0118_0001 'EnumCustom' = int32(0)
}
