/*
 * Holds the TListGridCell and an lReserved int, the same layout as the cell-activate arguments, in
 * public fields.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_GridCellDeactivateEvent {
        public TListProLibCtl.TListGridCell objGridCell;
        public int lReserved;
        public _DTList7Events_GridCellDeactivateEvent(TListProLibCtl.TListGridCell objGridCell, int lReserved) {
            this.objGridCell = objGridCell;
            this.lReserved = lReserved;
        }
    }
}
