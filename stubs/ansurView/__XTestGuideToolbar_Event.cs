// Declaration of the ansurView library's event interface __XTestGuideToolbar_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComEventInterface(typeof(__XTestGuideToolbar), typeof(__XTestGuideToolbar_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XTestGuideToolbar_Event
    {
    }
}
