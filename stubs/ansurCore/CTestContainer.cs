// Declaration of the host core's coclass interface CTestContainer. `New CTestContainer` makes the
// managed stand-in CTestContainerStandIn.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("8EBD8CCB-9D0C-4257-A5B6-712A1B71AF06"), CoClass(typeof(CTestContainerStandIn))]
    public interface CTestContainer : _CTestContainer
    {
    }
}
