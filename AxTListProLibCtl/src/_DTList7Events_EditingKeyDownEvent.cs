/*
 * Holds the item index being edited with the key's keyCode and shift state as shorts, copied into
 * public fields by the constructor.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_EditingKeyDownEvent {
        public int itemIndex;
        public short keyCode;
        public short shift;
        public _DTList7Events_EditingKeyDownEvent(int itemIndex, short keyCode, short shift) {
            this.itemIndex = itemIndex;
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
}
