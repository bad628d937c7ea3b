// Declaration of the ActiveX plot library's coclass interface iXYPlotChannelX, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface iXYPlotChannelX : IiXYPlotChannelX, IiXYPlotChannelXEvents_Event
    {
    }
}
