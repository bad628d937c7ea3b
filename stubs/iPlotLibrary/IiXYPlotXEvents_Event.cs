// Declaration of the ActiveX plot library's event interface IiXYPlotXEvents_Event, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface IiXYPlotXEvents_Event
    {
    }
}
