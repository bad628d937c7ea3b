/*
 * Holds the results of a cell edit: edited and converted text as untyped objects, the
 * TListGridCell, and a short cancelledBy code, all copied into public fields by the constructor.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_GridCellAfterEditingEvent {
        public object vEditedText;
        public object vConvertedText;
        public TListProLibCtl.TListGridCell objGridCell;
        public short cancelledBy;
        public _DTList7Events_GridCellAfterEditingEvent(object vEditedText, object vConvertedText, TListProLibCtl.TListGridCell objGridCell, short cancelledBy) {
            this.vEditedText = vEditedText;
            this.vConvertedText = vConvertedText;
            this.objGridCell = objGridCell;
            this.cancelledBy = cancelledBy;
        }
    }
}
