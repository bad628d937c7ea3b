// Declaration of the ansurView library's coclass interface (the control's default and event interfaces) XSubClasser, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComImport]
    [Guid("17EF498D-647E-11D4-BF79-0050DA3393D8")]
    [CoClass(typeof(XSubClasserClass))]
    public interface XSubClasser : _XSubClasser, __XSubClasser_Event
    {
    }
}
