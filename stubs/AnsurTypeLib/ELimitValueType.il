// Stand-in for the host's type library (AnsurTypeLib): the side of a limit (high or low); several spellings of one side share its value.
// Members are those the plug-in calls or implements.
.class public auto ansi sealed AnsurTypeLib.ELimitValueType extends [mscorlib]System.Enum
{
  .field public specialname rtspecialname int32 value__
  .field public static literal valuetype AnsurTypeLib.ELimitValueType 'HiLmtType' = int32(0)
  .field public static literal valuetype AnsurTypeLib.ELimitValueType 'eUpperLimit' = int32(0)
  .field public static literal valuetype AnsurTypeLib.ELimitValueType 'lvHigh' = int32(0)
  .field public static literal valuetype AnsurTypeLib.ELimitValueType 'ELMTHigh' = int32(0)
  .field public static literal valuetype AnsurTypeLib.ELimitValueType 'LVT_Max' = int32(0)
  .field public static literal valuetype AnsurTypeLib.ELimitValueType 'ansulimitUpperLimit' = int32(0)
  .field public static literal valuetype AnsurTypeLib.ELimitValueType 'eLimitValueTypeMaximum' = int32(0)
  .field public static literal valuetype AnsurTypeLib.ELimitValueType 'ansulimitOn' = int32(0)
  .field public static literal valuetype AnsurTypeLib.ELimitValueType 'eLowerLimit' = int32(1)
  .field public static literal valuetype AnsurTypeLib.ELimitValueType 'lvLow' = int32(1)
  .field public static literal valuetype AnsurTypeLib.ELimitValueType 'ELMTLow' = int32(1)
  .field public static literal valuetype AnsurTypeLib.ELimitValueType 'LVT_Min' = int32(1)
  .field public static literal valuetype AnsurTypeLib.ELimitValueType 'ansulimitLowerLimit' = int32(1)
  .field public static literal valuetype AnsurTypeLib.ELimitValueType 'eLimitValueTypeActual' = int32(1)
}
