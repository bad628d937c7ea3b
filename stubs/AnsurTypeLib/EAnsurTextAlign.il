// Stand-in for the host's type library (AnsurTypeLib): the text alignment of the report.
// Members are those the plug-in calls or implements.
.class public auto ansi sealed AnsurTypeLib.EAnsurTextAlign extends [mscorlib]System.Enum
{
  .field public specialname rtspecialname int32 value__
  .field public static literal valuetype AnsurTypeLib.EAnsurTextAlign 'ansuriarAlignLeft' = int32(0)
  .field public static literal valuetype AnsurTypeLib.EAnsurTextAlign 'ansuriarAlignCenter' = int32(1)
  .field public static literal valuetype AnsurTypeLib.EAnsurTextAlign 'ansuriarAlignRight' = int32(2)
}
