// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnMouseMoveEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnMouseMoveEventHandler(short a, int b, int c);
}
