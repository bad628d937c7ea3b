/*
 * Carries the arguments of a completed automatic drag as public, writable fields: the source
 * TList, source and target item indexes, an operation code and a cancel flag, all set once by the
 * constructor.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_AutoDragCompleteEvent {
        public TListProLibCtl.TList sourceControl;
        public int lSourceItem;
        public int lTargetItem;
        public short operation;
        public short cancel;
        public _DTList7Events_AutoDragCompleteEvent(TListProLibCtl.TList sourceControl, int lSourceItem, int lTargetItem, short operation, short cancel) {
            this.sourceControl = sourceControl;
            this.lSourceItem = lSourceItem;
            this.lTargetItem = lTargetItem;
            this.operation = operation;
            this.cancel = cancel;
        }
    }
}
