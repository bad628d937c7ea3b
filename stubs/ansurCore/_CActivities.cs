// Declaration of the host core's class interface _CActivities (the activity list). The plug-in calls
// none of its members, so none are declared.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("1404D3CA-3657-410C-9E25-63DF4C994FA0")]
    public interface _CActivities
    {
    }
}
