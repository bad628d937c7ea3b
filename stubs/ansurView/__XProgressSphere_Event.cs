// Declaration of the ansurView library's event interface __XProgressSphere_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComEventInterface(typeof(__XProgressSphere), typeof(__XProgressSphere_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XProgressSphere_Event
    {
    }
}
