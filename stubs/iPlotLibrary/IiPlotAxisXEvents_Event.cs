// Declaration of the ActiveX plot library's event interface IiPlotAxisXEvents_Event, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface IiPlotAxisXEvents_Event
    {
    }
}
