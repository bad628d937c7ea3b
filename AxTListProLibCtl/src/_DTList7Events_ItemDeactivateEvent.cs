/*
 * Pairs an item index with an lReserved int, the same layout as the item-activate arguments.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_ItemDeactivateEvent {
        public int lItemIndex;
        public int lReserved;
        public _DTList7Events_ItemDeactivateEvent(int lItemIndex, int lReserved) {
            this.lItemIndex = lItemIndex;
            this.lReserved = lReserved;
        }
    }
}
