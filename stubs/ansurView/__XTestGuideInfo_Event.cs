// Declaration of the ansurView library's event interface __XTestGuideInfo_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComEventInterface(typeof(__XTestGuideInfo), typeof(__XTestGuideInfo_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XTestGuideInfo_Event
    {
    }
}
