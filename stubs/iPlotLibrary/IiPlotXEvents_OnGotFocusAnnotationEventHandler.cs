// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnGotFocusAnnotationEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnGotFocusAnnotationEventHandler(int a);
}
