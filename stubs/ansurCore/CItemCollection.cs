// Declaration of the host core's coclass interface CItemCollection (the data item collection). `New CItemCollection` makes the
// managed stand-in CItemCollectionStandIn.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("10F901BF-F59E-4D19-95C2-53CE5A5E68A4"), CoClass(typeof(CItemCollectionStandIn))]
    public interface CItemCollection : _CItemCollection
    {
    }
}
