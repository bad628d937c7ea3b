// Declaration of the ansurView library's event source interface __XHelpText, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComImport]
    [Guid("5BC71064-946E-46AF-943C-253419815AB5")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    public interface __XHelpText
    {
    }
}
