// Declaration of the ActiveX plot library's interface IiPlotLimitX, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface IiPlotLimitX
    {
    }
}
