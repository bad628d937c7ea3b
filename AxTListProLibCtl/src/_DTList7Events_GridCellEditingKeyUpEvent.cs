/*
 * Holds the TListGridCell being edited with keyCode and shift as shorts, the same layout as the
 * cell key-down arguments.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_GridCellEditingKeyUpEvent {
        public TListProLibCtl.TListGridCell objGridCell;
        public short keyCode;
        public short shift;
        public _DTList7Events_GridCellEditingKeyUpEvent(TListProLibCtl.TListGridCell objGridCell, short keyCode, short shift) {
            this.objGridCell = objGridCell;
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
}
