/*
 * Pairs the edited item index with a keyAscii short; both are public fields set once by the
 * constructor.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_EditingKeyPressEvent {
        public int itemIndex;
        public short keyAscii;
        public _DTList7Events_EditingKeyPressEvent(int itemIndex, short keyAscii) {
            this.itemIndex = itemIndex;
            this.keyAscii = keyAscii;
        }
    }
}
