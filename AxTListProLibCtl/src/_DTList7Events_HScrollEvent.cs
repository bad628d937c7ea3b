/*
 * Holds a short cancelDefault flag, a short scrollCode and an int pos for horizontal scrolling,
 * all public and writable.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_HScrollEvent {
        public short cancelDefault;
        public short scrollCode;
        public int pos;
        public _DTList7Events_HScrollEvent(short cancelDefault, short scrollCode, int pos) {
            this.cancelDefault = cancelDefault;
            this.scrollCode = scrollCode;
            this.pos = pos;
        }
    }
}
