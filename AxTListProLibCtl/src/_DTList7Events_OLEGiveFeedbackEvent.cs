/*
 * Pairs an int effect with a defaultCursors flag; both are public fields a handler can overwrite.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_OLEGiveFeedbackEvent {
        public int effect;
        public bool defaultCursors;
        public _DTList7Events_OLEGiveFeedbackEvent(int effect, bool defaultCursors) {
            this.effect = effect;
            this.defaultCursors = defaultCursors;
        }
    }
}
