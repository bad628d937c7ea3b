// Declaration of the host core's class interface _CRTFProcessor (the RTF processor). The plug-in calls
// none of its members, so none are declared.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("263B2D7E-A821-48C4-BAD0-30137035D3D8")]
    public interface _CRTFProcessor
    {
    }
}
