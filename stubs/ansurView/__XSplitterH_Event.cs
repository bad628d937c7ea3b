// Declaration of the ansurView library's event interface __XSplitterH_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComEventInterface(typeof(__XSplitterH), typeof(__XSplitterH_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XSplitterH_Event
    {
        event __XSplitterH_SizeControlsEventHandler SizeControls;
    }
}
