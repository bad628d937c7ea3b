// Declaration of the ansurView library's event interface __XSplitterV_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    /// <summary>Its provider subscribes through add_/remove_ methods, so they are declared as such.</summary>
    [ComEventInterface(typeof(__XSplitterV), typeof(__XSplitterV_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XSplitterV_Event
    {
        void add_SizeControls(__XSplitterV_SizeControlsEventHandler handler);
        void remove_SizeControls(__XSplitterV_SizeControlsEventHandler handler);
    }
}
