// Declaration of the ActiveX plot library's channel interface iPlotChannelX (a channel's points and look), which the interop code 006 lacks.
// Its members are the ones 015 Graph calls.
namespace iPlotLibrary
{
    public interface iPlotChannelX
    {
    }
}
