// Declaration of the ActiveX plot library's event interface IiPlotToolBarXEvents_Event, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface IiPlotToolBarXEvents_Event
    {
    }
}
