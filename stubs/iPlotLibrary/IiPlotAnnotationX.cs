// Declaration of the ActiveX plot library's interface IiPlotAnnotationX, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface IiPlotAnnotationX
    {
    }
}
