// Declaration of the host core's coclass interface CTestSetup. `New CTestSetup` makes the
// managed stand-in CTestSetupStandIn.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("9E897EA4-7A35-43C9-AD25-5B4ED5471C3D"), CoClass(typeof(CTestSetupStandIn))]
    public interface CTestSetup : _CTestSetup
    {
    }
}
