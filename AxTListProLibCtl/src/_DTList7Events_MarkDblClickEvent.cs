/*
 * Wraps the item index of a mark double-click in a public field.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_MarkDblClickEvent {
        public int itemIndex;
        public _DTList7Events_MarkDblClickEvent(int itemIndex) {
            this.itemIndex = itemIndex;
        }
    }
}
