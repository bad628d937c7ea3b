// Stand-in for the host's type library (AnsurTypeLib): the text style of the report.
// Members are those the plug-in calls or implements.
.class public auto ansi sealed AnsurTypeLib.EAnsurReportTextStyle extends [mscorlib]System.Enum
{
  .field public specialname rtspecialname int32 value__
  .field public static literal valuetype AnsurTypeLib.EAnsurReportTextStyle 'artsNormal' = int32(0)
  .field public static literal valuetype AnsurTypeLib.EAnsurReportTextStyle 'eAnsurStyleTableDefault' = int32(1)
  .field public static literal valuetype AnsurTypeLib.EAnsurReportTextStyle 'TABLECOLUMN_1' = int32(1)
}
