/*
 * Pairs the TListGridCell being edited with a single keyAscii short, both copied into public
 * fields by the constructor.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_GridCellEditingKeyPressEvent {
        public TListProLibCtl.TListGridCell objGridCell;
        public short keyAscii;
        public _DTList7Events_GridCellEditingKeyPressEvent(TListProLibCtl.TListGridCell objGridCell, short keyAscii) {
            this.objGridCell = objGridCell;
            this.keyAscii = keyAscii;
        }
    }
}
