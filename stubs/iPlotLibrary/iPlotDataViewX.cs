// Declaration of the ActiveX plot library's data view interface iPlotDataViewX, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public interface iPlotDataViewX
    {
    }
}
