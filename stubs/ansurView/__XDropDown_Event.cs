// Declaration of the ansurView library's event interface __XDropDown_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    /// <summary>Its provider subscribes through add_/remove_ methods, so they are declared as such.</summary>
    [ComEventInterface(typeof(__XDropDown), typeof(__XDropDown_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XDropDown_Event
    {
        void add_Change(__XDropDown_ChangeEventHandler handler);
        void remove_Change(__XDropDown_ChangeEventHandler handler);
        void add_DropDown(__XDropDown_DropDownEventHandler handler);
        void remove_DropDown(__XDropDown_DropDownEventHandler handler);
        void add_KeyDown(__XDropDown_KeyDownEventHandler handler);
        void remove_KeyDown(__XDropDown_KeyDownEventHandler handler);
    }
}
