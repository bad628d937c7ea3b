// Declaration of the ansurView library's coclass interface (the control's default and event interfaces) XStandardList, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComImport]
    [Guid("17EF4974-647E-11D4-BF79-0050DA3393D8")]
    [CoClass(typeof(XStandardListClass))]
    public interface XStandardList : _XStandardList, __XStandardList_Event
    {
    }
}
