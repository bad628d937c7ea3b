// Declaration of the ansurView library's coclass interface (the control's default and event interfaces) XTestWizard, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComImport]
    [Guid("845E580A-8334-11D4-BF79-0001029EEF77")]
    [CoClass(typeof(XTestWizardClass))]
    public interface XTestWizard : _XTestWizard, __XTestWizard_Event
    {
    }
}
