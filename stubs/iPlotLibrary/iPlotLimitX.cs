// Declaration of the ActiveX plot library's limit interface iPlotLimitX, which the interop code 006 lacks.
// Its members are the ones 015 Graph calls.
namespace iPlotLibrary
{
    using System.Runtime.InteropServices;

    [CoClass(typeof(iPlotLimitXClass))]
    public interface iPlotLimitX : IiPlotLimitX, IiPlotLimitXEvents_Event
    {
    }
}
