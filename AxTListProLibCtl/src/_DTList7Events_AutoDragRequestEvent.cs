/*
 * Pairs the dragged source item index with a short cancel flag; both are public fields a handler
 * can overwrite.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_AutoDragRequestEvent {
        public int sourceItem;
        public short cancel;
        public _DTList7Events_AutoDragRequestEvent(int sourceItem, short cancel) {
            this.sourceItem = sourceItem;
            this.cancel = cancel;
        }
    }
}
