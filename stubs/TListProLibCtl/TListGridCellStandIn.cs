// Stand-in for one cell of an item's grid (TListGridCell): its row, its grid, its value and its look.
namespace TListProLibCtl
{
    public class TListGridCellStandIn : TListGridCell
    {
        private readonly TListGrid grid;
        private readonly TListValue value = new TListValueStandIn();
        private readonly TListCellDef cellDef;

        public TListGridCellStandIn(TListGrid grid, int row)
        {
            this.grid = grid;
            Row = row;
            cellDef = new TListCellDefStandIn(value);
        }

        public int Row { get; private set; }

        public TListGrid Grid
        {
            get { return grid; }
        }

        public TListCellDef CellDef
        {
            get { return cellDef; }
        }

        public TListValue Value
        {
            get { return value; }
        }
    }
}
