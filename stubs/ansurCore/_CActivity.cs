// Declaration of the host core's class interface _CActivity (an activity). The plug-in calls
// none of its members, so none are declared.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("E4E7C6C2-B184-47B3-A0B8-2ADD85C5F20F")]
    public interface _CActivity
    {
    }
}
