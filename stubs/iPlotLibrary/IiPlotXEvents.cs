// Declaration of the ActiveX plot library's event interface IiPlotXEvents (its sink is IiPlotXEvents_SinkHelper), which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface IiPlotXEvents
    {
    }
}
