// Declaration of the ansurView library's event source interface __XStandardList, which the interop code 016 lacks.
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComImport]
    [Guid("17EF4976-647E-11D4-BF79-0050DA3393D8")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    public interface __XStandardList
    {
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SelectionChange([In, Out] [MarshalAs(UnmanagedType.BStr)] ref string PrematchWord, [In, Out] [MarshalAs(UnmanagedType.BStr)] ref string PrefixWord, [In] EListChange SelectionState);
    }
}
