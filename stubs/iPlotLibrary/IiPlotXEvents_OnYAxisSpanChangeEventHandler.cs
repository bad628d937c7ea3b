// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnYAxisSpanChangeEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnYAxisSpanChangeEventHandler(int a, double b, double c);
}
