/*
 * Pairs the clicked item index with a short button code in public fields.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_ItemClickEvent {
        public int itemIndex;
        public short button;
        public _DTList7Events_ItemClickEvent(int itemIndex, short button) {
            this.itemIndex = itemIndex;
            this.button = button;
        }
    }
}
