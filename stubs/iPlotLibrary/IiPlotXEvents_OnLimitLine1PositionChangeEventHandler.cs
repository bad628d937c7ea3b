// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnLimitLine1PositionChangeEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnLimitLine1PositionChangeEventHandler(int a, double b, double c);
}
