/*
 * Holds an itemIndex and a siblingIndex as public ints copied unchanged by the constructor.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_ItemQueryDataEvent {
        public int itemIndex;
        public int siblingIndex;
        public _DTList7Events_ItemQueryDataEvent(int itemIndex, int siblingIndex) {
            this.itemIndex = itemIndex;
            this.siblingIndex = siblingIndex;
        }
    }
}
