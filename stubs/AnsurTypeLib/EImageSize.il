// Stand-in for the host's type library (AnsurTypeLib): the size of an icon the host asks for.
// Members are those the plug-in calls or implements.
.class public auto ansi sealed AnsurTypeLib.EImageSize extends [mscorlib]System.Enum
{
  .field public specialname rtspecialname int32 value__
  .field public static literal valuetype AnsurTypeLib.EImageSize 'IMAGE_SIZE_16' = int32(16)
  .field public static literal valuetype AnsurTypeLib.EImageSize 'IMAGE_SIZE_32' = int32(32)
  .field public static literal valuetype AnsurTypeLib.EImageSize 'IMAGE_SIZE_48' = int32(48)
}
