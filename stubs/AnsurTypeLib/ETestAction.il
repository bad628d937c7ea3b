// Stand-in for the host's type library (AnsurTypeLib): the action the test sequence takes next; several spellings of one action share its value.
// Members are those the plug-in calls or implements.
.class public auto ansi sealed AnsurTypeLib.ETestAction extends [mscorlib]System.Enum
{
  .field public specialname rtspecialname int32 value__
  .field public static literal valuetype AnsurTypeLib.ETestAction 'eTAdvance' = int32(0)
  .field public static literal valuetype AnsurTypeLib.ETestAction 'Continue' = int32(0)
  .field public static literal valuetype AnsurTypeLib.ETestAction 'eTCancel' = int32(1)
  .field public static literal valuetype AnsurTypeLib.ETestAction 'Abort' = int32(1)
  .field public static literal valuetype AnsurTypeLib.ETestAction 'eTPrevious' = int32(2)
  .field public static literal valuetype AnsurTypeLib.ETestAction 'MoveToPrevious' = int32(2)
  .field public static literal valuetype AnsurTypeLib.ETestAction 'eTSkipTest' = int32(3)
  .field public static literal valuetype AnsurTypeLib.ETestAction 'Skip' = int32(3)
  .field public static literal valuetype AnsurTypeLib.ETestAction 'eTRerun' = int32(4)
  .field public static literal valuetype AnsurTypeLib.ETestAction 'MarkNA' = int32(5)
  .field public static literal valuetype AnsurTypeLib.ETestAction 'TEST_ACTION_SERVICE' = int32(6)
}
