// Declaration of the ActiveX plot library's coclass interface iPlotToolBarX, which the interop code 006 lacks.
namespace iPlotLibrary
{
    using System.Runtime.InteropServices;

    [CoClass(typeof(iPlotToolBarXClass))]
    public interface iPlotToolBarX : IiPlotToolBarX, IiPlotToolBarXEvents_Event
    {
    }
}
