/*
 * Holds a single keyAscii short in a public field.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_KeyPressEvent {
        public short keyAscii;
        public _DTList7Events_KeyPressEvent(short keyAscii) {
            this.keyAscii = keyAscii;
        }
    }
}
