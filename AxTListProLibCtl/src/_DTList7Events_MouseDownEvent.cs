/*
 * Holds the button and shift state as shorts and the pointer position as int x and y, copied into
 * public fields.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_MouseDownEvent {
        public short button;
        public short shift;
        public int x;
        public int y;
        public _DTList7Events_MouseDownEvent(short button, short shift, int x, int y) {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
}
