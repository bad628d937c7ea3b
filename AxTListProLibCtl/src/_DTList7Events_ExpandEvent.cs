/*
 * Wraps the single item index of an expand notification in a public field.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_ExpandEvent {
        public int itemIndex;
        public _DTList7Events_ExpandEvent(int itemIndex) {
            this.itemIndex = itemIndex;
        }
    }
}
