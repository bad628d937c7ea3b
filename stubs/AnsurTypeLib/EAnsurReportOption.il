// Stand-in for the host's type library (AnsurTypeLib): what the report includes (flags).
// Members are those the plug-in calls or implements.
.class public auto ansi sealed AnsurTypeLib.EAnsurReportOption extends [mscorlib]System.Enum
{
  .field public specialname rtspecialname int32 value__
  .field public static literal valuetype AnsurTypeLib.EAnsurReportOption 'aroSnapshot' = int32(2)
}
