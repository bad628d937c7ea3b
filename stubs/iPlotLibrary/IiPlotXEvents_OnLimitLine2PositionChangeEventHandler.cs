// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnLimitLine2PositionChangeEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnLimitLine2PositionChangeEventHandler(int a, double b, double c);
}
