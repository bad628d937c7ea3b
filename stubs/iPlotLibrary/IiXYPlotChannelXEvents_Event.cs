// Declaration of the ActiveX plot library's event interface IiXYPlotChannelXEvents_Event, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface IiXYPlotChannelXEvents_Event
    {
    }
}
