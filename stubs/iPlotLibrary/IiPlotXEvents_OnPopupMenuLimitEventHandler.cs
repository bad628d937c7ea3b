// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnPopupMenuLimitEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnPopupMenuLimitEventHandler(int a, ref bool b, int c, int d);
}
