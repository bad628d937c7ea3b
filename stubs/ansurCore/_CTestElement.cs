// Declaration of the host core's class interface _CTestElement: the test element as the core
// object shows it, an ITestElement whose result, limits and configuration can also be set.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("96BEED67-839B-4B7E-A383-47E2D9BC66D6")]
    public interface _CTestElement : AnsurTypeLib.ITestElement
    {
        new AnsurTypeLib.IResultData Result { get; set; }
        new AnsurTypeLib.ILimitData Limits { get; set; }
        new AnsurTypeLib.IConfigData Configuration { get; set; }
    }
}
