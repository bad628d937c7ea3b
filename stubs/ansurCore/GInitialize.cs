// Declaration of the host core's GInitialize coclass interface. The plug-in only names the type
// (a field in 011) and makes none, so it has no members and no stand-in.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("4BB2CE2A-6A0C-4ED5-9AC1-89087008A0A4")]
    public interface GInitialize
    {
    }
}
