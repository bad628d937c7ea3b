// Declaration of the ActiveX plot library's brush styles, which the interop code 006 lacks; its
// member is the one 015 Graph names.
namespace iPlotLibrary
{
    public enum TxBrushStyle
    {
        cBrushHorizontalLine
    }
}
