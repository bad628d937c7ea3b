// Declaration: the coclass interface TListGrid, the grid an item of the list can hold, which 017 names
// but does not declare; the members the plug-in (021) uses. Stand-in: TListGridStandIn.
using System.Runtime.CompilerServices;

namespace TListProLibCtl
{
    public interface TListGrid
    {
        /// <summary>The cell at a row and column; the grid's default member.</summary>
        [IndexerName("Cells")]
        TListGridCell this[int RowIndex, object ColIndex] { get; }

        /// <summary>Adds a row whose cells are the parts of strData between the list's ColDelimiter.</summary>
        void AddRow(string strData, object varIndex = null);

        int Rows { get; }

        int Cols { get; set; }

        /// <summary>Non-zero shows a title cell at the start of each row.</summary>
        int ShowRowTitles { get; set; }

        /// <summary>The look of every cell that its column and the cell itself leave as it is.</summary>
        TListCellDef GridCellDef { get; }

        TListColDefs ColDefs { get; }

        /// <summary>The index of the list item that holds the grid.</summary>
        int ParentItemIndex { get; }
    }
}
