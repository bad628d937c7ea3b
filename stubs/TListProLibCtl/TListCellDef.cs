// Declaration: the coclass interface TListCellDef (see ITListCellDef), with the members the plug-in
// (021) uses. Stand-in: TListCellDefStandIn.
namespace TListProLibCtl
{
    public interface TListCellDef : ITListCellDef
    {
        /// <summary>The cell's text.</summary>
        string Text { get; }

        /// <summary>The font: an object with Size and Bold.</summary>
        object Font { get; }

        /// <summary>OLE colours.</summary>
        int BackColor { get; set; }

        int ForeColor { get; set; }

        ETextAlignment TextAlignment { get; set; }
    }
}
