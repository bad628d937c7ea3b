// Declaration of the ActiveX plot library's data cursor interface iPlotDataCursorX, which the interop code 006 lacks.
// Its members are the ones 015 Graph calls.
namespace iPlotLibrary
{
    public interface iPlotDataCursorX
    {
    }
}
