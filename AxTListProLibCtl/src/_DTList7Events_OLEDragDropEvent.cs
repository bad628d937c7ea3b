/*
 * Carries the dropped TListDataObject, an int effect, button and shift as shorts, and the drop
 * position as double x and y, each copied by the constructor into a public field.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_OLEDragDropEvent {
        public TListProLibCtl.TListDataObject data;
        public int effect;
        public short button;
        public short shift;
        public double x;
        public double y;
        public _DTList7Events_OLEDragDropEvent(TListProLibCtl.TListDataObject data, int effect, short button, short shift, double x, double y) {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
}
