// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnPopupMenuDataCursorEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnPopupMenuDataCursorEventHandler(int a, ref bool b, int c, int d);
}
