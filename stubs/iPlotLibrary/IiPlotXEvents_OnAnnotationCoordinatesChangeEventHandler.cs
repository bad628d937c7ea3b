// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnAnnotationCoordinatesChangeEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnAnnotationCoordinatesChangeEventHandler(int a);
}
