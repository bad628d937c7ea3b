/*
 * Wraps the item index of a plus-minus click in a public field.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_PlusMinusClickEvent {
        public int itemIndex;
        public _DTList7Events_PlusMinusClickEvent(int itemIndex) {
            this.itemIndex = itemIndex;
        }
    }
}
