/*
 * Holds the untyped printer object and current TListPage for a page-end notification, copied
 * unchanged into public fields.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_EndPageEvent {
        public object printerObject;
        public TListProLibCtl.TListPage objCurrPage;
        public _DTList7Events_EndPageEvent(object printerObject, TListProLibCtl.TListPage objCurrPage) {
            this.printerObject = printerObject;
            this.objCurrPage = objCurrPage;
        }
    }
}
