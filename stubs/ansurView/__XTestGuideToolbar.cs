// Declaration of the ansurView library's event source interface __XTestGuideToolbar, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComImport]
    [Guid("845E5805-8334-11D4-BF79-0001029EEF77")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    public interface __XTestGuideToolbar
    {
    }
}
