// Declaration of the ansurView library's event delegate __XElementInfo_NameChangeEventHandler, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComVisible(false)]
    public delegate void __XElementInfo_NameChangeEventHandler([In, Out] [MarshalAs(UnmanagedType.BStr)] ref string sName);
}
