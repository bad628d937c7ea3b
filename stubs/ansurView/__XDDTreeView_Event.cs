// Declaration of the ansurView library's event interface __XDDTreeView_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComEventInterface(typeof(__XDDTreeView), typeof(__XDDTreeView_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XDDTreeView_Event
    {
        event __XDDTreeView_NodeDragStartEventHandler NodeDragStart;
        event __XDDTreeView_NodeDragOverEventHandler NodeDragOver;
        event __XDDTreeView_NodeDragDropEventHandler NodeDragDrop;
        event __XDDTreeView_NodeClickEventHandler NodeClick;
    }
}
