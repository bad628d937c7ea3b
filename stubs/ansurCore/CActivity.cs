// Declaration of the host core's coclass interface CActivity (an activity). The plug-in makes none,
// so it names no stand-in.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("171B260A-FA28-4FFD-83E0-4A5B73CE029C")]
    public interface CActivity : _CActivity
    {
    }
}
