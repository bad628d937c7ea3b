/*
 * Holds the keyCode and shift state of a key-down as public shorts.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_KeyDownEvent {
        public short keyCode;
        public short shift;
        public _DTList7Events_KeyDownEvent(short keyCode, short shift) {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
}
