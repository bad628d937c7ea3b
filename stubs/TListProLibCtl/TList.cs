// Declaration: the coclass interface TList of the list/grid control, which 017 names but does not
// declare: the control's dispatch interface _DTList7 with its events. (The control's object itself is
// stood in by TListStandIn, which AxTList reaches late-bound: it has the members called, not this interface.)
using System.Runtime.InteropServices;

namespace TListProLibCtl
{
    [ComImport, Guid("A3FC1701-924C-11D5-8FE5-0004ACD846EA"), CoClass(typeof(TListClass))]
    public interface TList : _DTList7, _DTList7Events_Event
    {
    }
}
