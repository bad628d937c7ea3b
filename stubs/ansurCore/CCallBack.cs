// Declaration of the host core's coclass interface CCallBack (the call-back object). The plug-in makes none,
// so it names no stand-in.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("7A2F4F37-66AD-4052-8A15-70498D5BC864")]
    public interface CCallBack : _CCallBack
    {
    }
}
