// Declaration of the ansurView library's coclass interface (the control's default and event interfaces) XTestGuideSettings, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    [ComImport]
    [Guid("8ADA1DFC-A9A3-11D4-BF7A-0001029EEF77")]
    [CoClass(typeof(XTestGuideSettingsClass))]
    public interface XTestGuideSettings : _XTestGuideSettings, __XTestGuideSettings_Event
    {
    }
}
