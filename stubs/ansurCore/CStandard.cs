// Declaration of the host core's coclass interface CStandard. `New CStandard` makes the
// managed stand-in CStandardStandIn.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("504AEDB7-A18A-47FA-9172-1639F497DF5E"), CoClass(typeof(CStandardStandIn))]
    public interface CStandard : _CStandard
    {
    }
}
