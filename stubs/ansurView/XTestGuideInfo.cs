// Declaration of the ansurView library's coclass interface (the control's default and event interfaces) XTestGuideInfo, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComImport]
    [Guid("845E5807-8334-11D4-BF79-0001029EEF77")]
    [CoClass(typeof(XTestGuideInfoClass))]
    public interface XTestGuideInfo : _XTestGuideInfo, __XTestGuideInfo_Event
    {
    }
}
