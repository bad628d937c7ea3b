// Declaration of the host core's coclass interface GAnsurCoreUtils. `New GAnsurCoreUtils` makes
// the managed stand-in GAnsurCoreUtilsStandIn.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("360DA437-01D4-47A9-ABA4-A21AA275161B"), CoClass(typeof(GAnsurCoreUtilsStandIn))]
    public interface GAnsurCoreUtils : _GAnsurCoreUtils
    {
    }
}
