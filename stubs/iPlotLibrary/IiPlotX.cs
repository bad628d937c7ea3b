// Declaration of the ActiveX plot library's interface IiPlotX, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface IiPlotX
    {
    }
}
