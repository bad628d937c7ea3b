// Declaration of the host core's coclass interface CStandardColl. `New CStandardColl` makes the
// managed stand-in CStandardCollStandIn.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("482ACE59-38FA-4CEE-8698-19289464B671"), CoClass(typeof(CStandardCollStandIn))]
    public interface CStandardColl : _CStandardColl
    {
    }
}
