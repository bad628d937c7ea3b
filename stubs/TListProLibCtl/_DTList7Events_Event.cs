// Declaration (no stand-in): the control's event interface _DTList7Events_Event, which 017 names
// but does not declare. 017's _DTList7Events_EventProvider holds its add_/remove_ methods; nothing
// here calls them through this interface, so it declares none.
namespace TListProLibCtl
{
    [System.Runtime.InteropServices.ComVisible(false)]
    public interface _DTList7Events_Event
    {
    }
}
