// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnYAxisMinChangeEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnYAxisMinChangeEventHandler(int a, double b, double c);
}
