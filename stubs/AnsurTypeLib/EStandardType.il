// Stand-in for the host's type library (AnsurTypeLib): the kind of a standard.
// Members are those the plug-in calls or implements.
.class public auto ansi sealed AnsurTypeLib.EStandardType extends [mscorlib]System.Enum
{
  .field public specialname rtspecialname int32 value__
  .field public static literal valuetype AnsurTypeLib.EStandardType 'estGeneric' = int32(0)
  .field public static literal valuetype AnsurTypeLib.EStandardType 'estStandardCustom' = int32(1)
}
