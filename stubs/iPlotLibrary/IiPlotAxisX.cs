// Declaration of the ActiveX plot library's interface IiPlotAxisX, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface IiPlotAxisX
    {
    }
}
