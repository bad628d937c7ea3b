// Declaration of the ActiveX plot library's event interface IiPlotXEvents_Event, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface IiPlotXEvents_Event
    {
    }
}
