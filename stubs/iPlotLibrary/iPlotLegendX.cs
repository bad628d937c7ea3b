// Declaration of the ActiveX plot library's legend interface iPlotLegendX, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface iPlotLegendX
    {
    }
}
