// Declaration of the ActiveX plot library's event interface IiPlotLimitXEvents_Event, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface IiPlotLimitXEvents_Event
    {
    }
}
