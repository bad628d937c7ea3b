// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnMouseDownEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnMouseDownEventHandler(short a, short b, int c, int d);
}
