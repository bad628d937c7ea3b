/*
 * Holds a short cancelDefault flag, a short scrollCode and an int pos, the same layout as the
 * horizontal scroll arguments.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_VScrollEvent {
        public short cancelDefault;
        public short scrollCode;
        public int pos;
        public _DTList7Events_VScrollEvent(short cancelDefault, short scrollCode, int pos) {
            this.cancelDefault = cancelDefault;
            this.scrollCode = scrollCode;
            this.pos = pos;
        }
    }
}
