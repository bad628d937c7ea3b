/*
 * Wraps the item index of a mark click in a public field.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_MarkClickEvent {
        public int itemIndex;
        public _DTList7Events_MarkClickEvent(int itemIndex) {
            this.itemIndex = itemIndex;
        }
    }
}
