// Declaration of the ActiveX plot library's pen styles, which the interop code 006 lacks; its
// members are the ones 015 Graph names.
namespace iPlotLibrary
{
    public enum TxPenStyle
    {
        cPenSolid,
        cPenLongDash
    }
}
