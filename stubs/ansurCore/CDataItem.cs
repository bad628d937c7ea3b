// Declaration of the host core's coclass interface CDataItem (a data item). The plug-in makes none,
// so it names no stand-in.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("A94DD610-5754-42E6-A7C6-E0B011649268")]
    public interface CDataItem : _CDataItem
    {
    }
}
