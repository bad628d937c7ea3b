// Stand-in for the font of a cell definition (TListCellDef.Font): keeps the size and weight it is
// given; a size of 0 leaves the control's own font size.
namespace TListProLibCtl
{
    public class TListFontStandIn
    {
        public float Size { get; set; }

        public bool Bold { get; set; }
    }
}
