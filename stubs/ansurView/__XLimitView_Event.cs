// Declaration of the ansurView library's event interface __XLimitView_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComEventInterface(typeof(__XLimitView), typeof(__XLimitView_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XLimitView_Event
    {
        event __XLimitView_UnitChangedEventHandler UnitChanged;
        event __XLimitView_LimitRemovedEventHandler LimitRemoved;
    }
}
