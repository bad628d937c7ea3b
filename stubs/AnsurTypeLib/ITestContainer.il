// Stand-in for the host's type library (AnsurTypeLib): a container of test elements.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.ITestContainer implements [mscorlib]System.Collections.IEnumerable
{
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_Count'() cil managed {}
  .property instance int32 'Count'()
  {
    .get instance int32 AnsurTypeLib.ITestContainer::get_Count()
  }
  .method public hidebysig newslot specialname abstract virtual instance class AnsurTypeLib.ITestElement 'get_item'(int32 'lIdx') cil managed {}
  .property instance class AnsurTypeLib.ITestElement 'item'(int32)
  {
    .get instance class AnsurTypeLib.ITestElement AnsurTypeLib.ITestContainer::get_item(int32)
  }
  .method public hidebysig newslot abstract virtual instance void 'Add'(class AnsurTypeLib.ITestElement 'iteChild', [opt] class AnsurTypeLib.ITestElement 'iteRelative', [opt] valuetype AnsurTypeLib.EElementChildRelation 'ecrRelation') cil managed
  {
    .param [3] = int32(0)
  }
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.ITestElement 'FindElement'(int32 'lElementID') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Remove'(class AnsurTypeLib.ITestElement 'iteRemove') cil managed {}
  .method public hidebysig newslot abstract virtual instance class [mscorlib]System.Collections.IEnumerator 'GetEnumerator'() cil managed {}
}
