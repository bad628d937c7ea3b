// Declaration of the ansurView library's event source interface __XOutlookBar, which the interop code 016 lacks.
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComImport]
    [Guid("03D6F9D8-BCFF-11D5-9B30-0050DA3393D8")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    public interface __XOutlookBar
    {
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ItemClick([In, Out] [MarshalAs(UnmanagedType.BStr)] ref string Group, [In, Out] ref object Item);
    }
}
