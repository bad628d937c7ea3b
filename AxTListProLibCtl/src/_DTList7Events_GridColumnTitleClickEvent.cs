/*
 * Holds the clicked column title cell, the TListColDef for that column and a short button code,
 * each copied by the constructor into a public field.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_GridColumnTitleClickEvent {
        public TListProLibCtl.TListGridCell objColTitleCell;
        public TListProLibCtl.TListColDef objGridCol;
        public short button;
        public _DTList7Events_GridColumnTitleClickEvent(TListProLibCtl.TListGridCell objColTitleCell, TListProLibCtl.TListColDef objGridCol, short button) {
            this.objColTitleCell = objColTitleCell;
            this.objGridCol = objGridCol;
            this.button = button;
        }
    }
}
