// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnXAxisMinChangeEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnXAxisMinChangeEventHandler(int a, double b, double c);
}
