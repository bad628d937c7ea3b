// Declaration of the host core's class interface _CStandard (a standard): the core object
// as the plug-in uses it, an IStandard that can also take a limit at a given place (AddLimit2).
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("A5B32B18-F193-4EF0-89A3-66868FE9538E")]
    public interface _CStandard : AnsurTypeLib.IStandard
    {
        void AddLimit2(AnsurTypeLib.ILimit ilmLimit, int iBefore = 0, int iAfter = 0);
    }
}
