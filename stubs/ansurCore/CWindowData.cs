// Declaration of the host core's coclass interface CWindowData. `New CWindowData` makes the
// managed stand-in CWindowDataStandIn.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("6C6AE164-031E-49D0-9549-4EAE57344518"), CoClass(typeof(CWindowDataStandIn))]
    public interface CWindowData : _CWindowData
    {
    }
}
