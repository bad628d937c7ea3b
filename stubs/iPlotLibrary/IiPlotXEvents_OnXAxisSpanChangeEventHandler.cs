// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnXAxisSpanChangeEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnXAxisSpanChangeEventHandler(int a, double b, double c);
}
