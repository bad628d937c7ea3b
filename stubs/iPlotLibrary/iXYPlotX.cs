// Declaration of the ActiveX plot library's coclass interface iXYPlotX, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface iXYPlotX : IiXYPlotX, IiXYPlotXEvents_Event
    {
    }
}
