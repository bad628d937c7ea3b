/*
 * Pairs the cell with a short button code; unlike the other cell arguments, the cell field is
 * named gridCell, not objGridCell.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_GridCellDblClickEvent {
        public TListProLibCtl.TListGridCell gridCell;
        public short button;
        public _DTList7Events_GridCellDblClickEvent(TListProLibCtl.TListGridCell gridCell, short button) {
            this.gridCell = gridCell;
            this.button = button;
        }
    }
}
