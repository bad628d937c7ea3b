// Declaration of the host core's class interface _CServiceRecord (a service record): the core object
// as the plug-in uses it, an IServiceRecord.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("A1ECD27C-CF85-486C-9160-3AF0509683B1")]
    public interface _CServiceRecord : AnsurTypeLib.IServiceRecord
    {
    }
}
