// Declaration of the ansurView library's event delegate __XOutlookBar_ItemClickEventHandler, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComVisible(false)]
    public delegate void __XOutlookBar_ItemClickEventHandler([In, Out] [MarshalAs(UnmanagedType.BStr)] ref string Group, [In, Out] ref object Item);
}
