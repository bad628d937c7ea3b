// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnClickDataPointEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnClickDataPointEventHandler(int a, int b);
}
