/*
 * Pairs the grid's corner title cell with the short button code; there is no row or column
 * definition here.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_GridCornerTitleClickEvent {
        public TListProLibCtl.TListGridCell objCornerTitleCell;
        public short button;
        public _DTList7Events_GridCornerTitleClickEvent(TListProLibCtl.TListGridCell objCornerTitleCell, short button) {
            this.objCornerTitleCell = objCornerTitleCell;
            this.button = button;
        }
    }
}
