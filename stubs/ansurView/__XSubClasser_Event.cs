// Declaration of the ansurView library's event interface __XSubClasser_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    /// <summary>Its provider subscribes through add_/remove_ methods, so they are declared as such.</summary>
    [ComEventInterface(typeof(__XSubClasser), typeof(__XSubClasser_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XSubClasser_Event
    {
        void add_WndProc(__XSubClasser_WndProcEventHandler handler);
        void remove_WndProc(__XSubClasser_WndProcEventHandler handler);
    }
}
