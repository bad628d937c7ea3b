// Declaration of the host core's class interface _GAnsurCoreUtils (the core's helpers for the
// test guide window), with the members the plug-in calls.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("2EED68DF-89F6-4241-99A7-3D3EE1763C4F")]
    public interface _GAnsurCoreUtils
    {
        string CreateTestGuideCaption(AnsurTypeLib.ITestElement iteOwner);
        bool QueryAbortTest();
    }
}
