// Declaration of the host core's class interface _CTestSetup: the test setup as the core object
// shows it, an ITestSetup that also keeps the test guide window's place (WindowData).
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("F4922A70-A6A5-43DD-BC19-4FF19BB30667")]
    public interface _CTestSetup : AnsurTypeLib.ITestSetup
    {
        CWindowData WindowData { get; }
    }
}
