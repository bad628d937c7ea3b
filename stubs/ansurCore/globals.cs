// Declaration of the host core's globals coclass interface. The plug-in only names it (an Imports
// alias in 021) and uses none of its members, so it has none and no stand-in.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("BDAF97A0-15C5-4BF0-B10E-AE062F2AE83B")]
    public interface globals
    {
    }
}
