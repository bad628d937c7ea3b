// Stand-in for the host's type library (AnsurTypeLib): a rectangle in report units.
// Members are those the plug-in calls or implements.
.class public sequential ansi sealed beforefieldinit AnsurTypeLib.RECT extends [mscorlib]System.ValueType
{
  .field public int32 'Left'
  .field public int32 'Top'
  .field public int32 'Right'
  .field public int32 'Bottom'
}
