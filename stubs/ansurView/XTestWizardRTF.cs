// Declaration of the ansurView library's coclass interface (the control's default and event interfaces) XTestWizardRTF, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComImport]
    [Guid("03D6F9E2-BCFF-11D5-9B30-0050DA3393D8")]
    [CoClass(typeof(XTestWizardRTFClass))]
    public interface XTestWizardRTF : _XTestWizardRTF, __XTestWizardRTF_Event
    {
    }
}
