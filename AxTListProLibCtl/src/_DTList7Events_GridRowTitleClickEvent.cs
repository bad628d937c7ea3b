/*
 * Holds the clicked row title cell, the TListRowDef for that row and a short button code, each
 * copied by the constructor into a public field.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_GridRowTitleClickEvent {
        public TListProLibCtl.TListGridCell objRowTitleCell;
        public TListProLibCtl.TListRowDef objGridRow;
        public short button;
        public _DTList7Events_GridRowTitleClickEvent(TListProLibCtl.TListGridCell objRowTitleCell, TListProLibCtl.TListRowDef objGridRow, short button) {
            this.objRowTitleCell = objRowTitleCell;
            this.objGridRow = objGridRow;
            this.button = button;
        }
    }
}
