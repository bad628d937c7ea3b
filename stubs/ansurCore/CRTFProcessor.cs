// Declaration of the host core's coclass interface CRTFProcessor (the RTF processor). The plug-in makes none,
// so it names no stand-in.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("2D8D04D7-5B19-4D26-8821-0AF6228B7644")]
    public interface CRTFProcessor : _CRTFProcessor
    {
    }
}
