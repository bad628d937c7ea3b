// Declaration of the host core's class interface _CMTIData (a test instrument's data): the core object
// as the plug-in uses it, an IMTIData.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("143E6F20-C430-4B55-B562-F986C7045F73")]
    public interface _CMTIData : AnsurTypeLib.IMTIData
    {
    }
}
