// Stand-in for the host's type library (AnsurTypeLib): where a child test element is added relative to another.
// Members are those the plug-in calls or implements.
.class public auto ansi sealed AnsurTypeLib.EElementChildRelation extends [mscorlib]System.Enum
{
  .field public specialname rtspecialname int32 value__
  .field public static literal valuetype AnsurTypeLib.EElementChildRelation 'tltAfterChild' = int32(0)
  .field public static literal valuetype AnsurTypeLib.EElementChildRelation 'ecrAfter' = int32(0)
}
