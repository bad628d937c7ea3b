// Declaration of the ansurView library's event interface __XActivityList_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    /// <summary>Its provider subscribes through add_/remove_ methods, so they are declared as such.</summary>
    [ComEventInterface(typeof(__XActivityList), typeof(__XActivityList_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XActivityList_Event
    {
        void add_SelectionChange(__XActivityList_SelectionChangeEventHandler handler);
        void remove_SelectionChange(__XActivityList_SelectionChangeEventHandler handler);
    }
}
