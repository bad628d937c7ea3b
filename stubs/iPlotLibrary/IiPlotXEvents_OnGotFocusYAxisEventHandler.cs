// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnGotFocusYAxisEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnGotFocusYAxisEventHandler(int a);
}
