// Declaration of the host core's class interface _CWindowData: a window's stored place, put on a
// window (Apply) or taken from it (Store); the window is given by its handle.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("35EE15A9-3F12-4A8B-B1F8-9E9EF71B1306")]
    public interface _CWindowData
    {
        void Apply(object vWnd);
        void Store(object vWnd);
    }
}
