// Declaration of the ansurView library's event interface __XTestWizardRTF_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComEventInterface(typeof(__XTestWizardRTF), typeof(__XTestWizardRTF_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XTestWizardRTF_Event
    {
    }
}
