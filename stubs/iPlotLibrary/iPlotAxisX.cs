// Declaration of the ActiveX plot library's axis interface iPlotAxisX, which the interop code 006 lacks.
// Its members are the ones 015 Graph calls.
namespace iPlotLibrary
{
    using System.Runtime.InteropServices;

    [CoClass(typeof(iPlotAxisXClass))]
    public interface iPlotAxisX : IiPlotAxisX, IiPlotAxisXEvents_Event
    {
    }
}
