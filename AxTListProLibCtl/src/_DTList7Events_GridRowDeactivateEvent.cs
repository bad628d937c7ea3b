/*
 * Holds the TListRowDef and an lReserved int, the same layout as the row-activate arguments.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_GridRowDeactivateEvent {
        public TListProLibCtl.TListRowDef objGridRow;
        public int lReserved;
        public _DTList7Events_GridRowDeactivateEvent(TListProLibCtl.TListRowDef objGridRow, int lReserved) {
            this.objGridRow = objGridRow;
            this.lReserved = lReserved;
        }
    }
}
