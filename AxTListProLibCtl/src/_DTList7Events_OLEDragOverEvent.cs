/*
 * Same fields as the OLE drop arguments plus a short state: the TListDataObject, int effect,
 * button and shift, double x and y, all public fields a handler can overwrite.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_OLEDragOverEvent {
        public TListProLibCtl.TListDataObject data;
        public int effect;
        public short button;
        public short shift;
        public double x;
        public double y;
        public short state;
        public _DTList7Events_OLEDragOverEvent(TListProLibCtl.TListDataObject data, int effect, short button, short shift, double x, double y, short state) {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
            this.state = state;
        }
    }
}
