// Declaration of the host core's class interface _CStandardColl (a collection of standards): the core object
// as the plug-in uses it, an IStandardColl.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("39CEA5B3-0A18-41BC-938A-1B118C07F42D")]
    public interface _CStandardColl : AnsurTypeLib.IStandardColl
    {
    }
}
