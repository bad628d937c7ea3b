// Declaration of the ansurView library's event interface __XLogoBarV_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComEventInterface(typeof(__XLogoBarV), typeof(__XLogoBarV_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XLogoBarV_Event
    {
    }
}
