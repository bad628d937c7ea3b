/*
 * Combines an item index, the TListGridCell being edited and a TListEditingChangeInfo object
 * describing the change, each copied by the constructor into a public field.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_GridCellEditingChangeEvent {
        public int lItemIndex;
        public TListProLibCtl.TListGridCell objGridCell;
        public TListProLibCtl.TListEditingChangeInfo objChangeInfo;
        public _DTList7Events_GridCellEditingChangeEvent(int lItemIndex, TListProLibCtl.TListGridCell objGridCell, TListProLibCtl.TListEditingChangeInfo objChangeInfo) {
            this.lItemIndex = lItemIndex;
            this.objGridCell = objGridCell;
            this.objChangeInfo = objChangeInfo;
        }
    }
}
