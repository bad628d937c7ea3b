/*
 * Pairs the clicked TListGridCell with a short button code in public fields set by the
 * constructor.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_GridCellClickEvent {
        public TListProLibCtl.TListGridCell objGridCell;
        public short button;
        public _DTList7Events_GridCellClickEvent(TListProLibCtl.TListGridCell objGridCell, short button) {
            this.objGridCell = objGridCell;
            this.button = button;
        }
    }
}
