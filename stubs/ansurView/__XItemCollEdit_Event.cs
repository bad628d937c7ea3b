// Declaration of the ansurView library's event interface __XItemCollEdit_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    /// <summary>Its provider subscribes through add_/remove_ methods, so they are declared as such.</summary>
    [ComEventInterface(typeof(__XItemCollEdit), typeof(__XItemCollEdit_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XItemCollEdit_Event
    {
        void add_ItemChange(__XItemCollEdit_ItemChangeEventHandler handler);
        void remove_ItemChange(__XItemCollEdit_ItemChangeEventHandler handler);
    }
}
