// Stand-in for the host's type library (AnsurTypeLib): the kind of value a measurement holds.
// Members are those the plug-in calls or implements.
.class public auto ansi sealed AnsurTypeLib.EResultValueType extends [mscorlib]System.Enum
{
  .field public specialname rtspecialname int32 value__
  .field public static literal valuetype AnsurTypeLib.EResultValueType 'evtDouble' = int32(0)
  .field public static literal valuetype AnsurTypeLib.EResultValueType 'evtRange' = int32(1)
  .field public static literal valuetype AnsurTypeLib.EResultValueType 'rvtVariant' = int32(2)
}
