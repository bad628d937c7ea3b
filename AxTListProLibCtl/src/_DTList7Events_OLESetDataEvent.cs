/*
 * Pairs a TListDataObject with the short dataFormat code requested, both copied into public
 * fields.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_OLESetDataEvent {
        public TListProLibCtl.TListDataObject data;
        public short dataFormat;
        public _DTList7Events_OLESetDataEvent(TListProLibCtl.TListDataObject data, short dataFormat) {
            this.data = data;
            this.dataFormat = dataFormat;
        }
    }
}
