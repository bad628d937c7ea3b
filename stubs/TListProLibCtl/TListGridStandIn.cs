// Stand-in for the grid an item of the list holds (TListGrid): keeps its rows of cells (row 0 holds
// the column titles, column 0 the row titles), its column definitions and the look of its cells.
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;

namespace TListProLibCtl
{
    public class TListGridStandIn : TListGrid
    {
        private readonly TListStandIn list;
        private readonly object item;
        private readonly Dictionary<long, TListGridCellStandIn> cells = new Dictionary<long, TListGridCellStandIn>();
        private readonly TListCellDef gridCellDef = new TListCellDefStandIn(null);
        private readonly TListColDefs colDefs = new TListColDefsStandIn();

        /// <summary>A grid of the given list, held by the given item of it.</summary>
        public TListGridStandIn(TListStandIn list, object item)
        {
            this.list = list;
            this.item = item;
            Rows = 1;
        }

        [IndexerName("Cells")]
        public TListGridCell this[int RowIndex, object ColIndex]
        {
            get
            {
                long key = ((long)RowIndex << 32) | (uint)Convert.ToInt32(ColIndex);
                TListGridCellStandIn cell;
                if (!cells.TryGetValue(key, out cell))
                {
                    cell = new TListGridCellStandIn(this, RowIndex);
                    cells[key] = cell;
                }
                return cell;
            }
        }

        public void AddRow(string strData, object varIndex = null)
        {
            string[] parts = list.ColDelimiter == 0 ? new[] { strData } : strData.Split((char)list.ColDelimiter);
            Rows++;
            for (int col = 0; col < parts.Length; col++)
            {
                this[Rows - 1, col + 1].Value.Value = parts[col];
            }
            if (Cols < parts.Length + 1)
            {
                Cols = parts.Length + 1;
            }
            list.Changed();
        }

        public int Rows { get; private set; }

        public int Cols { get; set; }

        public int ShowRowTitles { get; set; }

        public TListCellDef GridCellDef
        {
            get { return gridCellDef; }
        }

        public TListColDefs ColDefs
        {
            get { return colDefs; }
        }

        public int ParentItemIndex
        {
            get { return list.IndexOfItem(item); }
        }
    }
}
