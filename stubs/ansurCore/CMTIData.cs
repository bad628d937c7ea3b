// Declaration of the host core's coclass interface CMTIData. `New CMTIData` makes the
// managed stand-in CMTIDataStandIn.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("03F4FEA3-4BA5-424C-954D-E60FF392E88F"), CoClass(typeof(CMTIDataStandIn))]
    public interface CMTIData : _CMTIData
    {
    }
}
