/*
 * Adds a short direction ahead of the mouse-down layout: direction, button and shift as shorts,
 * then int x and y, all public fields.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_MouseWheelEvent {
        public short direction;
        public short button;
        public short shift;
        public int x;
        public int y;
        public _DTList7Events_MouseWheelEvent(short direction, short button, short shift, int x, int y) {
            this.direction = direction;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
}
