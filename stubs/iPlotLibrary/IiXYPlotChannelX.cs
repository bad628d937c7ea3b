// Declaration of the ActiveX plot library's interface IiXYPlotChannelX, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface IiXYPlotChannelX
    {
    }
}
