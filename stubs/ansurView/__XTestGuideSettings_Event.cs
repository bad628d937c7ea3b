// Declaration of the ansurView library's event interface __XTestGuideSettings_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    /// <summary>Its provider subscribes through add_/remove_ methods, so they are declared as such.</summary>
    [ComEventInterface(typeof(__XTestGuideSettings), typeof(__XTestGuideSettings_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XTestGuideSettings_Event
    {
        void add_Change(__XTestGuideSettings_ChangeEventHandler handler);
        void remove_Change(__XTestGuideSettings_ChangeEventHandler handler);
    }
}
