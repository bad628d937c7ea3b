// Declaration of the ActiveX plot library's limit interface iPlotLimitX, which the interop code 006 lacks.
// Its members are the ones 015 Graph calls.
namespace iPlotLibrary
{
    public interface iPlotLimitX : IiPlotLimitX, IiPlotLimitXEvents_Event
    {
        uint Color { get; set; }
        TxPenStyle LineStyle { get; set; }
        int LineWidth { get; set; }
        TxBrushStyle FillStyle { get; set; }
        TxiPlotLimitStyle Style { get; set; }
        bool Enabled { get; set; }
        bool PopupEnabled { get; set; }
        bool UserCanMove { get; set; }
        bool Visible { get; set; }
        double Line1Position { get; set; }
        double Line2Position { get; set; }
        void ClearAllElements();
    }
}
