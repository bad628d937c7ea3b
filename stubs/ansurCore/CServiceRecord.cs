// Declaration of the host core's coclass interface CServiceRecord. `New CServiceRecord` makes the
// managed stand-in CServiceRecordStandIn.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("8DF947CA-9C64-487F-987C-F896BC955E8B"), CoClass(typeof(CServiceRecordStandIn))]
    public interface CServiceRecord : _CServiceRecord
    {
    }
}
