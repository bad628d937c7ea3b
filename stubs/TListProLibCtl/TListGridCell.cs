// Declaration: TListGridCell, one cell of an item's grid, which 017 and 004 name but nothing declares;
// the members the plug-in (021) uses. Stand-in: TListGridCellStandIn.
namespace TListProLibCtl
{
    public interface TListGridCell
    {
        /// <summary>The cell's row in its grid (row 0 holds the column titles).</summary>
        int Row { get; }

        /// <summary>The grid the cell belongs to.</summary>
        TListGrid Grid { get; }

        TListCellDef CellDef { get; }

        TListValue Value { get; }
    }
}
