/*
 * Bundles a short cancel flag, the untyped text to edit, the target TListGridCell and an untyped
 * options object, all public fields a handler can overwrite.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_GridCellRequestEditingEvent {
        public short cancel;
        public object vTextToEdit;
        public TListProLibCtl.TListGridCell objGridCell;
        public object vOptions;
        public _DTList7Events_GridCellRequestEditingEvent(short cancel, object vTextToEdit, TListProLibCtl.TListGridCell objGridCell, object vOptions) {
            this.cancel = cancel;
            this.vTextToEdit = vTextToEdit;
            this.objGridCell = objGridCell;
            this.vOptions = vOptions;
        }
    }
}
