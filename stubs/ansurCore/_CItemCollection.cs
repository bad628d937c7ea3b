// Declaration of the host core's class interface _CItemCollection (the data item collection). The plug-in calls
// none of its members, so none are declared.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("1A3134E0-FE11-43E7-B40E-F6FFEE706867")]
    public interface _CItemCollection
    {
    }
}
