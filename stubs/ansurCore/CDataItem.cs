// Declaration of the host core's coclass interface CDataItem (a data item). `New CDataItem` makes the
// managed stand-in CDataItemStandIn.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("A94DD610-5754-42E6-A7C6-E0B011649268"), CoClass(typeof(CDataItemStandIn))]
    public interface CDataItem : _CDataItem
    {
    }
}
