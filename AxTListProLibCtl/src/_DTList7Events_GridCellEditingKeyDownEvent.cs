/*
 * Holds the TListGridCell being edited with the key's keyCode and shift state as shorts, all
 * public fields filled by the constructor without checks.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_GridCellEditingKeyDownEvent {
        public TListProLibCtl.TListGridCell objGridCell;
        public short keyCode;
        public short shift;
        public _DTList7Events_GridCellEditingKeyDownEvent(TListProLibCtl.TListGridCell objGridCell, short keyCode, short shift) {
            this.objGridCell = objGridCell;
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
}
