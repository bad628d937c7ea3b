// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnPopupMenuAnnotationEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnPopupMenuAnnotationEventHandler(int a, ref bool b, int c, int d);
}
