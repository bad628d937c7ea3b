// Stand-in for the host's type library (AnsurTypeLib): the service record options of an element filter (flags).
// Members are those the plug-in calls or implements.
.class public auto ansi sealed AnsurTypeLib.EServiceRecordOption extends [mscorlib]System.Enum
{
  .field public specialname rtspecialname int32 value__
  .field public static literal valuetype AnsurTypeLib.EServiceRecordOption 'SERVICE_RECORD_OPTION_READINGS' = int32(1)
}
