/*
 * Holds the untyped printer object and current TListPage for page preparation, the same pair as
 * the page-begin and page-end arguments.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_PreparePageEvent {
        public object printerObject;
        public TListProLibCtl.TListPage objCurrPage;
        public _DTList7Events_PreparePageEvent(object printerObject, TListProLibCtl.TListPage objCurrPage) {
            this.printerObject = printerObject;
            this.objCurrPage = objCurrPage;
        }
    }
}
