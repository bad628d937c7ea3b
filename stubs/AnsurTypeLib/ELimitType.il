// Stand-in for the host's type library (AnsurTypeLib): the kind of a limit.
// Members are those the plug-in calls or implements.
.class public auto ansi sealed AnsurTypeLib.ELimitType extends [mscorlib]System.Enum
{
  .field public specialname rtspecialname int32 value__
}
