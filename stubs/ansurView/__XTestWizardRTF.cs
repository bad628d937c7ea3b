// Declaration of the ansurView library's event source interface __XTestWizardRTF, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComImport]
    [Guid("03D6F9E4-BCFF-11D5-9B30-0050DA3393D8")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    public interface __XTestWizardRTF
    {
    }
}
