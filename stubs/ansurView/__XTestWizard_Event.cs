// Declaration of the ansurView library's event interface __XTestWizard_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComEventInterface(typeof(__XTestWizard), typeof(__XTestWizard_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XTestWizard_Event
    {
    }
}
