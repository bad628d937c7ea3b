/*
 * Pairs the TListDataObject being dragged with an int allowedEffects value, both copied into
 * public fields.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_OLEStartDragEvent {
        public TListProLibCtl.TListDataObject data;
        public int allowedEffects;
        public _DTList7Events_OLEStartDragEvent(TListProLibCtl.TListDataObject data, int allowedEffects) {
            this.data = data;
            this.allowedEffects = allowedEffects;
        }
    }
}
