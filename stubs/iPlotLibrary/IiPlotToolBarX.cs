// Declaration of the ActiveX plot library's interface IiPlotToolBarX, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface IiPlotToolBarX
    {
    }
}
