// Declaration of the ansurView library's event delegate __XRichEdit_HyperlinkClickEventHandler, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComVisible(false)]
    public delegate void __XRichEdit_HyperlinkClickEventHandler([In, Out] [MarshalAs(UnmanagedType.BStr)] ref string sURL, [In, Out] ref short Shift);
}
