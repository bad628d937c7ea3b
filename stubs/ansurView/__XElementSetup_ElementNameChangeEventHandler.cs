// Declaration of the ansurView library's event delegate __XElementSetup_ElementNameChangeEventHandler, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComVisible(false)]
    public delegate void __XElementSetup_ElementNameChangeEventHandler([In, Out] [MarshalAs(UnmanagedType.BStr)] ref string sName);
}
