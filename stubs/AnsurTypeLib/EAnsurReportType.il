// Stand-in for the host's type library (AnsurTypeLib): the kind of report the host prints.
// Members are those the plug-in calls or implements.
.class public auto ansi sealed AnsurTypeLib.EAnsurReportType extends [mscorlib]System.Enum
{
  .field public specialname rtspecialname int32 value__
  .field public static literal valuetype AnsurTypeLib.EAnsurReportType 'mcsReportDetailed' = int32(1)
}
