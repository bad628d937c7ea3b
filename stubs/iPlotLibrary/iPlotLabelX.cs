// Declaration of the ActiveX plot library's label interface iPlotLabelX, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface iPlotLabelX
    {
    }
}
