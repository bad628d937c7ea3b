// Declaration of the host core's class interface _CTestContainer (the test container): the core object
// as the plug-in uses it, an ITestContainer.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("36FAF22F-D549-45E9-B093-A7E3C32D595B")]
    public interface _CTestContainer : AnsurTypeLib.ITestContainer
    {
    }
}
