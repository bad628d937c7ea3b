// Declaration of the ansurView library's event delegate __XStandardList_SelectionChangeEventHandler, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComVisible(false)]
    public delegate void __XStandardList_SelectionChangeEventHandler([In, Out] [MarshalAs(UnmanagedType.BStr)] ref string PrematchWord, [In, Out] [MarshalAs(UnmanagedType.BStr)] ref string PrefixWord, [In] EListChange SelectionState);
}
