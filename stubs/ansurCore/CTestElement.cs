// Declaration of the host core's coclass interface CTestElement. `New CTestElement` makes the
// managed stand-in CTestElementStandIn.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("C98571A0-E172-4418-B6E3-054F06E1E5F1"), CoClass(typeof(CTestElementStandIn))]
    public interface CTestElement : _CTestElement
    {
    }
}
