// Declaration of the ansurView library's event interface __XHelpText_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComEventInterface(typeof(__XHelpText), typeof(__XHelpText_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XHelpText_Event
    {
    }
}
