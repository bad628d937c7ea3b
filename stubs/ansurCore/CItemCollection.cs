// Declaration of the host core's coclass interface CItemCollection (the data item collection). The plug-in makes none,
// so it names no stand-in.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("10F901BF-F59E-4D19-95C2-53CE5A5E68A4")]
    public interface CItemCollection : _CItemCollection
    {
    }
}
