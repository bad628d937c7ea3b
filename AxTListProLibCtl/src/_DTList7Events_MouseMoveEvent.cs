/*
 * Holds the button and shift state as shorts and int x and y, the same layout as the mouse-down
 * arguments.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_MouseMoveEvent {
        public short button;
        public short shift;
        public int x;
        public int y;
        public _DTList7Events_MouseMoveEvent(short button, short shift, int x, int y) {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
}
