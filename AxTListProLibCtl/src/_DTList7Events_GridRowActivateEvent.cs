/*
 * Holds the TListRowDef of the row involved and an lReserved int in public fields.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_GridRowActivateEvent {
        public TListProLibCtl.TListRowDef objGridRow;
        public int lReserved;
        public _DTList7Events_GridRowActivateEvent(TListProLibCtl.TListRowDef objGridRow, int lReserved) {
            this.objGridRow = objGridRow;
            this.lReserved = lReserved;
        }
    }
}
