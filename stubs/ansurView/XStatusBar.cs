// Declaration of the ansurView library's coclass interface (the control's default and event interfaces) XStatusBar, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComImport]
    [Guid("17EF499A-647E-11D4-BF79-0050DA3393D8")]
    [CoClass(typeof(XStatusBarClass))]
    public interface XStatusBar : _XStatusBar, __XStatusBar_Event
    {
    }
}
