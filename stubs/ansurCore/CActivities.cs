// Declaration of the host core's coclass interface CActivities (the activity list). The plug-in makes none,
// so it names no stand-in.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("581D0E22-7EE9-4567-8BC7-E2402E338435")]
    public interface CActivities : _CActivities
    {
    }
}
