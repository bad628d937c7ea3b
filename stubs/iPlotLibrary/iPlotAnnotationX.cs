// Declaration of the ActiveX plot library's annotation interface iPlotAnnotationX, which the interop code 006 lacks.
// Its members are the ones 015 Graph calls.
namespace iPlotLibrary
{
    using System.Runtime.InteropServices;

    [CoClass(typeof(iPlotAnnotationXClass))]
    public interface iPlotAnnotationX : IiPlotAnnotationX, IiPlotAnnotationEvents_Event
    {
    }
}
