/*
 * Wraps the single item index of a collapse notification in a public field.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_CollapseEvent {
        public int itemIndex;
        public _DTList7Events_CollapseEvent(int itemIndex) {
            this.itemIndex = itemIndex;
        }
    }
}
