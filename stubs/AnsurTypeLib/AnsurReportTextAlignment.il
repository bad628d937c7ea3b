// Stand-in for the host's type library (AnsurTypeLib): the text alignment of the report (second spelling).
// Members are those the plug-in calls or implements.
.class public auto ansi sealed AnsurTypeLib.AnsurReportTextAlignment extends [mscorlib]System.Enum
{
  .field public specialname rtspecialname int32 value__
  .field public static literal valuetype AnsurTypeLib.AnsurReportTextAlignment 'AnsurReportTextAlignLeft' = int32(0)
  .field public static literal valuetype AnsurTypeLib.AnsurReportTextAlignment 'AnsurReportTextAlignCenter' = int32(1)
  .field public static literal valuetype AnsurTypeLib.AnsurReportTextAlignment 'AnsurReportTextAlignRight' = int32(2)
}
