/*
 * Holds the untyped printer object and the current TListPage for a page-begin notification; the
 * constructor only copies them into public fields.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_BeginPageEvent {
        public object printerObject;
        public TListProLibCtl.TListPage objCurrPage;
        public _DTList7Events_BeginPageEvent(object printerObject, TListProLibCtl.TListPage objCurrPage) {
            this.printerObject = printerObject;
            this.objCurrPage = objCurrPage;
        }
    }
}
