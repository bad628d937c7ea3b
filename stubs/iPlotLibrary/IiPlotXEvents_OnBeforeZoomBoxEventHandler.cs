// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnBeforeZoomBoxEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnBeforeZoomBoxEventHandler(ref int a, ref int b, ref int c, ref int d, ref bool e);
}
