/*
 * Pairs an item index with an lReserved int in public fields set by the constructor.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_ItemActivateEvent {
        public int lItemIndex;
        public int lReserved;
        public _DTList7Events_ItemActivateEvent(int lItemIndex, int lReserved) {
            this.lItemIndex = lItemIndex;
            this.lReserved = lReserved;
        }
    }
}
