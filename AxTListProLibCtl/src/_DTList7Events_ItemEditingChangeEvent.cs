/*
 * Pairs the edited item index with a TListEditingChangeInfo object; this is the grid-cell change
 * layout without the cell.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_ItemEditingChangeEvent {
        public int lItemIndex;
        public TListProLibCtl.TListEditingChangeInfo objChangeInfo;
        public _DTList7Events_ItemEditingChangeEvent(int lItemIndex, TListProLibCtl.TListEditingChangeInfo objChangeInfo) {
            this.lItemIndex = lItemIndex;
            this.objChangeInfo = objChangeInfo;
        }
    }
}
