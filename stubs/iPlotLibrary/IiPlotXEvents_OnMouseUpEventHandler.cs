// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnMouseUpEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnMouseUpEventHandler(short a, short b, int c, int d);
}
