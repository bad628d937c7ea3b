/*
 * Holds the item after-editing arguments in public fields filled by the constructor: item index,
 * edited and converted text as untyped objects, and a cancelledBy code.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_AfterEditingEvent {
        public int itemIndex;
        public object vEditedText;
        public object vConvertedText;
        public short cancelledBy;
        public _DTList7Events_AfterEditingEvent(int itemIndex, object vEditedText, object vConvertedText, short cancelledBy) {
            this.itemIndex = itemIndex;
            this.vEditedText = vEditedText;
            this.vConvertedText = vConvertedText;
            this.cancelledBy = cancelledBy;
        }
    }
}
