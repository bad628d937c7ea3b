// Stand-in for the host's type library (AnsurTypeLib): the limits of a standard.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.ILimitColl implements [mscorlib]System.Collections.IEnumerable
{
  .custom instance void [mscorlib]System.Reflection.DefaultMemberAttribute::.ctor(string) = ( 01 00 04 49 74 65 6D 00 00 )
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_Count'() cil managed {}
  .property instance int32 'Count'()
  {
    .get instance int32 AnsurTypeLib.ILimitColl::get_Count()
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.ILimit 'get_Item'(int32 'lIdx') cil managed {}
  .property instance class AnsurTypeLib.ILimit 'Item'(int32)
  {
    .get instance class AnsurTypeLib.ILimit AnsurTypeLib.ILimitColl::get_Item(int32)
  }
  .method public hidebysig newslot abstract virtual instance void 'Clear'() cil managed {}
  .method public hidebysig newslot abstract virtual instance class [mscorlib]System.Collections.IEnumerator 'GetEnumerator'() cil managed {}
}
