// Declaration of the ansurView library's event interface __XStatusBar_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    /// <summary>Its provider subscribes through add_/remove_ methods, so they are declared as such.</summary>
    [ComEventInterface(typeof(__XStatusBar), typeof(__XStatusBar_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XStatusBar_Event
    {
        void add_Click(__XStatusBar_ClickEventHandler handler);
        void remove_Click(__XStatusBar_ClickEventHandler handler);
        void add_LngSelect(__XStatusBar_LngSelectEventHandler handler);
        void remove_LngSelect(__XStatusBar_LngSelectEventHandler handler);
    }
}
