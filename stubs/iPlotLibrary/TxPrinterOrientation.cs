// Declaration of the ActiveX plot library's printer orientations, which the interop code 006
// lacks; nothing here names a member.
namespace iPlotLibrary
{
    public enum TxPrinterOrientation
    {
    }
}
