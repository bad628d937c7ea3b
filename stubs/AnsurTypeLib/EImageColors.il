// Stand-in for the host's type library (AnsurTypeLib): the colour depth of an icon the host asks for.
// Members are those the plug-in calls or implements.
.class public auto ansi sealed AnsurTypeLib.EImageColors extends [mscorlib]System.Enum
{
  .field public specialname rtspecialname int32 value__
}
