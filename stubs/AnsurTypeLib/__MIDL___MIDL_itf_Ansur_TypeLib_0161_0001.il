// Stand-in for the host's type library (AnsurTypeLib): the MIDL-named rectangle struct.
// Members are those the plug-in calls or implements.
.class public sequential ansi sealed beforefieldinit AnsurTypeLib.__MIDL___MIDL_itf_Ansur_TypeLib_0161_0001 extends [mscorlib]System.ValueType
{
  .field public int32 'Left'
  .field public int32 'Top'
  .field public int32 'Right'
  .field public int32 'Bottom'
}
