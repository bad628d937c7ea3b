// Declaration of the ansurView library's event interface __XLogoBarH_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComEventInterface(typeof(__XLogoBarH), typeof(__XLogoBarH_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XLogoBarH_Event
    {
    }
}
