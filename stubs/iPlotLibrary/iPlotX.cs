// Declaration of the ActiveX plot library's coclass interface iPlotX, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface iPlotX : IiPlotX, IiPlotXEvents_Event
    {
    }
}
