/*
 * Carries the source TList and the drop position as double x and y, copied by the constructor into
 * public fields.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_DragDropExEvent {
        public TListProLibCtl.TList sourceControl;
        public double x;
        public double y;
        public _DTList7Events_DragDropExEvent(TListProLibCtl.TList sourceControl, double x, double y) {
            this.sourceControl = sourceControl;
            this.x = x;
            this.y = y;
        }
    }
}
