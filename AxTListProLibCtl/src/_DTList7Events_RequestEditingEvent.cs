/*
 * Bundles a short cancel flag, the item index, the untyped text to edit and an
 * ERequestEditingOptions value, all public fields a handler can overwrite.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_RequestEditingEvent {
        public short cancel;
        public int itemIndex;
        public object textToEdit;
        public TListProLibCtl.ERequestEditingOptions options;
        public _DTList7Events_RequestEditingEvent(short cancel, int itemIndex, object textToEdit, TListProLibCtl.ERequestEditingOptions options) {
            this.cancel = cancel;
            this.itemIndex = itemIndex;
            this.textToEdit = textToEdit;
            this.options = options;
        }
    }
}
