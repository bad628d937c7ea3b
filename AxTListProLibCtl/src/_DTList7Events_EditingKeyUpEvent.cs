/*
 * Holds the edited item index with keyCode and shift as shorts, the same layout as the editing
 * key-down arguments.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_EditingKeyUpEvent {
        public int itemIndex;
        public short keyCode;
        public short shift;
        public _DTList7Events_EditingKeyUpEvent(int itemIndex, short keyCode, short shift) {
            this.itemIndex = itemIndex;
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
}
