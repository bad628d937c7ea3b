// Declaration of the host core's coclass interface CTestGuideSettings (the test guide settings). The plug-in makes none,
// so it names no stand-in.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("C4D6A21E-0BEA-4E43-A1F2-970F7C35CB5D")]
    public interface CTestGuideSettings : _CTestGuideSettings
    {
    }
}
