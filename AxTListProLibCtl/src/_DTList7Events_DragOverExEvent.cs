/*
 * Same as the drop arguments plus a short state code: source TList, double x and y, and state, all
 * public fields set by the constructor.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_DragOverExEvent {
        public TListProLibCtl.TList sourceControl;
        public double x;
        public double y;
        public short state;
        public _DTList7Events_DragOverExEvent(TListProLibCtl.TList sourceControl, double x, double y, short state) {
            this.sourceControl = sourceControl;
            this.x = x;
            this.y = y;
            this.state = state;
        }
    }
}
