// Declaration of the ActiveX plot library's event interface IiPlotAnnotationEvents_Event, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface IiPlotAnnotationEvents_Event
    {
    }
}
