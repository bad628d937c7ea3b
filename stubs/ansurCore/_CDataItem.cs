// Declaration of the host core's class interface _CDataItem (a data item). The plug-in calls
// none of its members, so none are declared.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("ADFF7C90-2BAB-439A-8C55-0A3491CBA81A")]
    public interface _CDataItem
    {
    }
}
