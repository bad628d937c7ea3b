// Declaration of the ActiveX plot library's interface IiXYPlotX, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface IiXYPlotX
    {
    }
}
