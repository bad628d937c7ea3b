// Declaration of the ansurView library's event interface __XElementSetup_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComEventInterface(typeof(__XElementSetup), typeof(__XElementSetup_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XElementSetup_Event
    {
        event __XElementSetup_ElementNameChangeEventHandler ElementNameChange;
        event __XElementSetup_ChangeEventHandler Change;
        event __XElementSetup_ShortCutKeyEventHandler ShortCutKey;
    }
}
