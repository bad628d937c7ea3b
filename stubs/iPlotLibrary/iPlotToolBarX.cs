// Declaration of the ActiveX plot library's coclass interface iPlotToolBarX, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface iPlotToolBarX : IiPlotToolBarX, IiPlotToolBarXEvents_Event
    {
    }
}
