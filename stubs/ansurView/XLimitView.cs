// Declaration of the ansurView library's coclass interface XLimitView (the limit view's default and
// event interfaces), which the interop code 016 lacks; its coclass here is the managed stand-in.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComImport]
    [Guid("5CFCF01F-75E9-4261-A129-4433D5C39957")]
    [CoClass(typeof(XLimitViewStandIn))]
    public interface XLimitView : _XLimitView, __XLimitView_Event
    {
    }
}
