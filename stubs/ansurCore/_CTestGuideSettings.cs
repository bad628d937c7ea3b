// Declaration of the host core's class interface _CTestGuideSettings (the test guide settings). The plug-in calls
// none of its members, so none are declared.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("68320EA5-380D-4F09-8108-135094BA68A7")]
    public interface _CTestGuideSettings
    {
    }
}
