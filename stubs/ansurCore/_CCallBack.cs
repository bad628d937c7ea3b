// Declaration of the host core's class interface _CCallBack (the call-back object). The plug-in calls
// none of its members, so none are declared.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("C60BCEFE-F24D-4BFC-AAE2-10C9814FC4EE")]
    public interface _CCallBack
    {
    }
}
