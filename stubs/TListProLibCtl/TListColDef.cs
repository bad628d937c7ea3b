// Declaration: the coclass interface TListColDef, a grid column's definition, which 017 names but
// does not declare; the members the plug-in (021) uses. Stand-in: TListColDefStandIn.
namespace TListProLibCtl
{
    public interface TListColDef
    {
        /// <summary>Width in twips.</summary>
        int Width { get; set; }

        /// <summary>The look of the column's cells.</summary>
        TListCellDef CellDef { get; }
    }
}
