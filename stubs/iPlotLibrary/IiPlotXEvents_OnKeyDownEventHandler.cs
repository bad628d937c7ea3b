// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnKeyDownEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnKeyDownEventHandler(ref short a, short b);
}
