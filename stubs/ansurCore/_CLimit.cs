// Declaration of the host core's class interface _CLimit (a limit): the core object
// as the plug-in uses it, an ILimit.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("72625A93-AA74-4A44-BF0F-7F6DBC1438E9")]
    public interface _CLimit : AnsurTypeLib.ILimit
    {
    }
}
