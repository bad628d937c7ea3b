// Declaration of the ansurView library's event source interface __XTestGuideInfo, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComImport]
    [Guid("845E5808-8334-11D4-BF79-0001029EEF77")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    public interface __XTestGuideInfo
    {
    }
}
