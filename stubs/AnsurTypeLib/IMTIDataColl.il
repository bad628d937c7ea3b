// Stand-in for the host's type library (AnsurTypeLib): the test instruments of a test setup.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IMTIDataColl implements [mscorlib]System.Collections.IEnumerable
{
  .method public hidebysig newslot specialname abstract virtual instance int32 'get_Count'() cil managed {}
  .property instance int32 'Count'()
  {
    .get instance int32 AnsurTypeLib.IMTIDataColl::get_Count()
  }
  .method public hidebysig newslot abstract virtual instance void 'Add'(class AnsurTypeLib.IMTIData 'imtAdd') cil managed {}
  .method public hidebysig newslot abstract virtual instance void 'Remove'(string 'sPlugInID', int32 'iMTIID') cil managed {}
  .method public hidebysig newslot abstract virtual instance class AnsurTypeLib.IMTIData 'FindItem'(string 'sPlugInID', int32 'iMTIID') cil managed {}
  .method public hidebysig newslot abstract virtual instance class [mscorlib]System.Collections.IEnumerator 'GetEnumerator'() cil managed {}
}
