/*
 * Holds the TListGrid, a short flag choosing row or column, that row or column's index and its
 * size, each copied by the constructor into a public field.
 */
using System.Windows.Forms;
namespace AxTListProLibCtl {
    public class _DTList7Events_TitlesResizeEvent {
        public TListProLibCtl.TListGrid objGrid;
        public short rowOrColumnFlag;
        public int lRowOrColumnIndex;
        public int lSize;
        public _DTList7Events_TitlesResizeEvent(TListProLibCtl.TListGrid objGrid, short rowOrColumnFlag, int lRowOrColumnIndex, int lSize) {
            this.objGrid = objGrid;
            this.rowOrColumnFlag = rowOrColumnFlag;
            this.lRowOrColumnIndex = lRowOrColumnIndex;
            this.lSize = lSize;
        }
    }
}
