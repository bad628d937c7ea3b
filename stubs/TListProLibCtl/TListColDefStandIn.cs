// Stand-in for a grid column's definition (TListColDef): keeps its width and the look of its cells.
namespace TListProLibCtl
{
    public class TListColDefStandIn : TListColDef
    {
        private readonly TListCellDef cellDef = new TListCellDefStandIn(null);

        /// <summary>Width in twips; 0 until given.</summary>
        public int Width { get; set; }

        public TListCellDef CellDef
        {
            get { return cellDef; }
        }
    }
}
