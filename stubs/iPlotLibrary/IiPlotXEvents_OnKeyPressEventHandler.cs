// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnKeyPressEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnKeyPressEventHandler(ref short a);
}
