// Declaration of the ansurView library's event interface __XElementInfo_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    /// <summary>Its provider subscribes through add_/remove_ methods, so they are declared as such.</summary>
    [ComEventInterface(typeof(__XElementInfo), typeof(__XElementInfo_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XElementInfo_Event
    {
        void add_NameChange(__XElementInfo_NameChangeEventHandler handler);
        void remove_NameChange(__XElementInfo_NameChangeEventHandler handler);
        void add_Change(__XElementInfo_ChangeEventHandler handler);
        void remove_Change(__XElementInfo_ChangeEventHandler handler);
        void add_ShortCutKey(__XElementInfo_ShortCutKeyEventHandler handler);
        void remove_ShortCutKey(__XElementInfo_ShortCutKeyEventHandler handler);
    }
}
