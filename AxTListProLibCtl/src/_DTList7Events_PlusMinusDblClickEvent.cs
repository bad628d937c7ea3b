/*
 * Wraps the item index of a plus-minus double-click in a public field.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_PlusMinusDblClickEvent {
        public int itemIndex;
        public _DTList7Events_PlusMinusDblClickEvent(int itemIndex) {
            this.itemIndex = itemIndex;
        }
    }
}
