// Declaration of the ansurView library's event interface __XOutlookBar_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    /// <summary>Its provider subscribes through add_/remove_ methods, so they are declared as such.</summary>
    [ComEventInterface(typeof(__XOutlookBar), typeof(__XOutlookBar_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XOutlookBar_Event
    {
        void add_ItemClick(__XOutlookBar_ItemClickEventHandler handler);
        void remove_ItemClick(__XOutlookBar_ItemClickEventHandler handler);
    }
}
