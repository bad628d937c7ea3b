// Declaration of the ansurView library's event interface __XStandardList_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    /// <summary>Its provider subscribes through add_/remove_ methods, so they are declared as such.</summary>
    [ComEventInterface(typeof(__XStandardList), typeof(__XStandardList_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XStandardList_Event
    {
        void add_SelectionChange(__XStandardList_SelectionChangeEventHandler handler);
        void remove_SelectionChange(__XStandardList_SelectionChangeEventHandler handler);
    }
}
