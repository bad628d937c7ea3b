// Declaration of the host core's coclass interface CLimit. `New CLimit` makes the
// managed stand-in CLimitStandIn.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("5F1C75FD-6D21-44D1-B35A-1714A6D26C76"), CoClass(typeof(CLimitStandIn))]
    public interface CLimit : _CLimit
    {
    }
}
