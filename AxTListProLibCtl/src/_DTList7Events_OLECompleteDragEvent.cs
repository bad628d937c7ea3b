/*
 * Wraps the int effect of a finished OLE drag in a public field.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_OLECompleteDragEvent {
        public int effect;
        public _DTList7Events_OLECompleteDragEvent(int effect) {
            this.effect = effect;
        }
    }
}
