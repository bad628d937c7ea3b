// Declaration of the ActiveX plot library's data cursor interface iPlotDataCursorX, which the interop code 006 lacks.
// Its members are the ones 015 Graph calls.
namespace iPlotLibrary
{
    public interface iPlotDataCursorX
    {
        string ChannelName { get; set; }
        uint Color { get; set; }
        TxiPlotDataCursorStyle Style { get; set; }
        double HintPosition { get; set; }
        bool MenuItemVisibleDeltaX { get; set; }
        bool MenuItemVisibleDeltaY { get; set; }
        bool MenuItemVisibleInverseDeltaX { get; set; }
        bool MenuItemVisibleValueX { get; set; }
        bool MenuItemVisibleValueXY { get; set; }
        bool MenuItemVisibleValueY { get; set; }
        bool PopupEnabled { get; set; }
        bool Visible { get; set; }
        double Pointer1Position { get; set; }
        double Pointer2Position { get; set; }
        double ValueX { get; }
        double ValueY { get; }
    }
}
