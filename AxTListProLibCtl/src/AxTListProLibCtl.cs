/*
 * Wraps a hosted list control for Windows Forms code: public methods forward calls to the
 * underlying control object held in ocx, and internal Raise methods pass incoming notifications to
 * whatever .NET handlers are attached. AttachInterfaces fills ocx, and CreateSink then uses ocx to
 * connect an AxTListEventMulticaster built around this wrapper to the control's _DTList7Events
 * interface; DetachSink cuts that link again. Every forwarding method checks ocx first and throws
 * InvalidActiveXStateException, naming itself, when it is null, so a call made before
 * AttachInterfaces succeeds, or after it failed, surfaces as that exception instead of a
 * NullReferenceException. Each Raise method invokes its delegate only when at least one handler is
 * attached.
 */
namespace AxTListProLibCtl {
    #pragma warning disable 1591
    
    public partial class AxTList : AxHostStandIn.AxHostBase {
        /// <summary>
        /// Passes index and the EItemRectStyle option through unchanged; pRect is passed by
        /// reference so the control can write its output into the caller's variable, and the int
        /// result is returned as is.
        /// </summary>
        public virtual int GetItemRect(int index, TListProLibCtl.EItemRectStyle nOpts, ref int pRect) {
            // A null ocx means the control was never attached or GetOcx failed; the exception is
            // thrown before the control is reached, so the caller's pRect keeps its old value.
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetItemRect", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            else {
                return this.ocx.GetItemRect(index, nOpts, ref pRect);
            }
        }
        
        /// <summary>convierte el Hitem de un diseño TList a su índice</summary>
        public virtual int IndexByBM(int hTreeBookmark) {
            // Same guard as GetItemRect, with this method's name in the exception.
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IndexByBM", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            else {
                // The bookmark value goes through unchanged and the control's int is returned
                // directly; nothing on this side checks its range.
                return this.ocx.IndexByBM(hTreeBookmark);
            }
        }

        /// <summary>
        /// There is no return value, so apart from the null-ocx exception this wrapper reports
        /// nothing about the outcome.
        /// </summary>
        public virtual void RemoveItem(int index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RemoveItem", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            else {
                // index is passed as given, with no bounds check on this side.
                this.ocx.RemoveItem(index);
            }
        }
        
        /// <summary>traduce un índice a otro método</summary>
        public virtual int TranslateIndex(short nFromIndexMethod, short nToIndexMethod, int nFromIndex) {
            // Both method codes are shorts passed straight through with nFromIndex and are not
            // checked here; the result is whatever the control returns.
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TranslateIndex", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            else {
                return this.ocx.TranslateIndex(nFromIndexMethod, nToIndexMethod, nFromIndex);
            }
        }
        
        /// <summary>
        /// Takes no arguments and returns the control's int unchanged, after the same null-ocx
        /// guard as the other forwarding methods.
        /// </summary>
        public virtual int DropTarget() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DropTarget", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            else {
                return this.ocx.DropTarget();
            }
        }

        /// <summary>crea los eventos del control se llama a este procedimiento al crear el control</summary>
        protected override void CreateSink() {
            try {
                // The multicaster is given this wrapper and must exist before the cookie, which
                // registers it as the sink for _DTList7Events on ocx.
                this.eventMulticaster = new AxTListEventMulticaster(this);
                // Uses ocx, so AttachInterfaces must already have set it; if this throws,
                // eventMulticaster stays assigned but cookie does not, and the empty catch hides
                // the failure, so the wrapper carries on without an event connection.
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(TListProLibCtl._DTList7Events));
            }
            catch (System.Exception ) {
            }
        }

        /// <summary>destruye los  eventos del control se llama a este procedimiento al destruir el control</summary>
        protected override void DetachSink() {
            try {
                // If CreateSink failed, cookie is null here and the resulting exception is
                // swallowed, so detaching does not throw to the caller.
                this.cookie.Disconnect();
            }
            catch (System.Exception ) {
            }
        }

        /// <summary>obtiene el control</summary>
        protected override void AttachInterfaces() {
            // If this fails, the exception is swallowed and ocx stays null, so later
            // pass-through calls throw InvalidActiveXStateException.
            try {
                // The stored reference is the one every forwarding method and CreateSink read.
                this.ocx = this.GetOcx();
            }
            catch (System.Exception ) {
            }
        }

        /// <summary>
        /// Hands e, holding the printer object and current TListPage, to preparePageEventHandler;
        /// with no handler attached the call does nothing.
        /// </summary>
        internal void RaiseOnPreparePage(object sender, _DTList7Events_PreparePageEvent e) {
            if ((this.preparePageEventHandler != null)) {
                this.preparePageEventHandler(sender, e);
            }
        }
        
        /// <summary>
        /// e carries the source item index and a short cancel flag that a handler can overwrite.
        /// </summary>
        internal void RaiseOnAutoDragRequest(object sender, _DTList7Events_AutoDragRequestEvent e) {
            if ((this.autoDragRequestEventHandler != null)) {
                this.autoDragRequestEventHandler(sender, e);
            }
        }
        
        /// <summary>
        /// e names the source TList, the source and target item indexes, an operation code and a
        /// cancel flag.
        /// </summary>
        internal void RaiseOnAutoDragComplete(object sender, _DTList7Events_AutoDragCompleteEvent e) {
            if ((this.autoDragCompleteEventHandler != null)) {
                this.autoDragCompleteEventHandler(sender, e);
            }
        }
        
        /// <summary>
        /// e gives the grid, a row-or-column flag, that row or column's index and its size.
        /// </summary>
        internal void RaiseOnTitlesResize(object sender, _DTList7Events_TitlesResizeEvent e) {
            if ((this.titlesResizeEventHandler != null)) {
                this.titlesResizeEventHandler(sender, e);
            }
        }
        
        /// <summary>
        /// e carries direction, button, shift state and int x and y.
        /// </summary>
        internal void RaiseOnMouseWheelEvent(object sender, _DTList7Events_MouseWheelEvent e) {
            if ((this.mouseWheelEventHandler != null)) {
                this.mouseWheelEventHandler(sender, e);
            }
        }
        
        /// <summary>
        /// e carries cancel, the text to edit, the grid cell and an options object, all public and
        /// writable by the handler.
        /// </summary>
        internal void RaiseOnGridCellRequestEditing(object sender, _DTList7Events_GridCellRequestEditingEvent e) {
            if ((this.gridCellRequestEditingEventHandler != null)) {
                this.gridCellRequestEditingEventHandler(sender, e);
            }
        }
        
        /// <summary>
        /// e holds the edited and converted text as untyped objects, the cell and a cancelledBy
        /// code.
        /// </summary>
        internal void RaiseOnGridCellAfterEditing(object sender, _DTList7Events_GridCellAfterEditingEvent e) {
            if ((this.gridCellAfterEditingEventHandler != null)) {
                this.gridCellAfterEditingEventHandler(sender, e);
            }
        }
        
        /// <summary>
        /// The grid-cell key methods mirror the item editing ones but identify a cell instead of an
        /// item index.
        /// </summary>
        internal void RaiseOnGridCellEditingKeyDown(object sender, _DTList7Events_GridCellEditingKeyDownEvent e) {
            if ((this.gridCellEditingKeyDownEventHandler != null)) {
                this.gridCellEditingKeyDownEventHandler(sender, e);
            }
        }
        
        /// <summary>
        /// The key-press variant carries a single keyAscii value instead of keyCode and shift.
        /// </summary>
        internal void RaiseOnGridCellEditingKeyPress(object sender, _DTList7Events_GridCellEditingKeyPressEvent e) {
            if ((this.gridCellEditingKeyPressEventHandler != null)) {
                this.gridCellEditingKeyPressEventHandler(sender, e);
            }
        }
        
        internal void RaiseOnGridCellEditingKeyUp(object sender, _DTList7Events_GridCellEditingKeyUpEvent e) {
            if ((this.gridCellEditingKeyUpEventHandler != null)) {
                this.gridCellEditingKeyUpEventHandler(sender, e);
            }
        }
        
        /// <summary>
        /// e pairs the item index with the cell and a TListEditingChangeInfo object.
        /// </summary>
        internal void RaiseOnGridCellEditingChange(object sender, _DTList7Events_GridCellEditingChangeEvent e) {
            if ((this.gridCellEditingChangeEventHandler != null)) {
                this.gridCellEditingChangeEventHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Item-level counterpart of the grid-cell change method, without the cell.
        /// </summary>
        internal void RaiseOnItemEditingChange(object sender, _DTList7Events_ItemEditingChangeEvent e) {
            if ((this.itemEditingChangeEventHandler != null)) {
                this.itemEditingChangeEventHandler(sender, e);
            }
        }
        
        /// <summary>
        /// From here on each method invokes a member named after the notification itself instead of
        /// a lowercase ...EventHandler field; e holds the data object and allowed effects.
        /// </summary>
        internal void RaiseOnOLEStartDrag(object sender, _DTList7Events_OLEStartDragEvent e) {
            if ((this.OLEStartDrag != null)) {
                this.OLEStartDrag(sender, e);
            }
        }
        
        /// <summary>
        /// e holds only the int effect.
        /// </summary>
        internal void RaiseOnOLECompleteDrag(object sender, _DTList7Events_OLECompleteDragEvent e) {
            if ((this.OLECompleteDrag != null)) {
                this.OLECompleteDrag(sender, e);
            }
        }
        
        /// <summary>
        /// e holds the effect and a defaultCursors flag.
        /// </summary>
        internal void RaiseOnOLEGiveFeedback(object sender, _DTList7Events_OLEGiveFeedbackEvent e) {
            if ((this.OLEGiveFeedback != null)) {
                this.OLEGiveFeedback(sender, e);
            }
        }
        
        /// <summary>
        /// e carries the data object and a short dataFormat code.
        /// </summary>
        internal void RaiseOnOLESetData(object sender, _DTList7Events_OLESetDataEvent e) {
            if ((this.OLESetData != null)) {
                this.OLESetData(sender, e);
            }
        }
        
        /// <summary>
        /// e gives the item index plus an lReserved int.
        /// </summary>
        internal void RaiseOnItemActivate(object sender, _DTList7Events_ItemActivateEvent e) {
            if ((this.ItemActivate != null)) {
                this.ItemActivate(sender, e);
            }
        }
        
        /// <summary>
        /// Same argument shape as ItemActivate.
        /// </summary>
        internal void RaiseOnItemDeactivate(object sender, _DTList7Events_ItemDeactivateEvent e) {
            if ((this.ItemDeactivate != null)) {
                this.ItemDeactivate(sender, e);
            }
        }
        
        /// <summary>
        /// e gives the TListGridCell and an lReserved int.
        /// </summary>
        internal void RaiseOnGridCellActivate(object sender, _DTList7Events_GridCellActivateEvent e) {
            if ((this.GridCellActivate != null)) {
                this.GridCellActivate(sender, e);
            }
        }
        
        /// <summary>
        /// Same argument shape as GridCellActivate.
        /// </summary>
        internal void RaiseOnGridCellDeactivate(object sender, _DTList7Events_GridCellDeactivateEvent e) {
            if ((this.GridCellDeactivate != null)) {
                this.GridCellDeactivate(sender, e);
            }
        }
        
        /// <summary>
        /// e gives the TListRowDef and an lReserved int.
        /// </summary>
        internal void RaiseOnGridRowActivate(object sender, _DTList7Events_GridRowActivateEvent e) {
            if ((this.GridRowActivate != null)) {
                this.GridRowActivate(sender, e);
            }
        }
        
        internal void RaiseOnGridRowDeactivate(object sender, _DTList7Events_GridRowDeactivateEvent e) {
            if ((this.GridRowDeactivate != null)) {
                this.GridRowDeactivate(sender, e);
            }
        }
        
        /// <summary>
        /// e carries the source TList, x and y as doubles and a short state code.
        /// </summary>
        internal void RaiseOnDragOverEx(object sender, _DTList7Events_DragOverExEvent e) {
            if ((this.DragOverEx != null)) {
                this.DragOverEx(sender, e);
            }
        }
        
        /// <summary>
        /// Same as DragOverEx without the state code.
        /// </summary>
        internal void RaiseOnDragDropEx(object sender, _DTList7Events_DragDropExEvent e) {
            if ((this.DragDropEx != null)) {
                this.DragDropEx(sender, e);
            }
        }
        
        /// <summary>
        /// e gives the title cell, its TListColDef and the mouse button.
        /// </summary>
        internal void RaiseOnGridColumnTitleClick(object sender, _DTList7Events_GridColumnTitleClickEvent e) {
            if ((this.GridColumnTitleClick != null)) {
                this.GridColumnTitleClick(sender, e);
            }
        }
        
        /// <summary>
        /// Row counterpart: title cell, TListRowDef and button.
        /// </summary>
        internal void RaiseOnGridRowTitleClick(object sender, _DTList7Events_GridRowTitleClickEvent e) {
            if ((this.GridRowTitleClick != null)) {
                this.GridRowTitleClick(sender, e);
            }
        }
        
        /// <summary>
        /// Only the corner title cell and button; there is no row or column definition.
        /// </summary>
        internal void RaiseOnGridCornerTitleClick(object sender, _DTList7Events_GridCornerTitleClickEvent e) {
            if ((this.GridCornerTitleClick != null)) {
                this.GridCornerTitleClick(sender, e);
            }
        }
        
        /// <summary>
        /// The mouse methods pass int x and y, whereas the OLE drag methods use doubles.
        /// </summary>
        internal void RaiseOnMouseDownEvent(object sender, _DTList7Events_MouseDownEvent e) {
            if ((this.MouseDownEvent != null)) {
                this.MouseDownEvent(sender, e);
            }
        }
        
        internal void RaiseOnMouseMoveEvent(object sender, _DTList7Events_MouseMoveEvent e) {
            if ((this.MouseMoveEvent != null)) {
                this.MouseMoveEvent(sender, e);
            }
        }
        
        internal void RaiseOnMouseUpEvent(object sender, _DTList7Events_MouseUpEvent e) {
            if ((this.MouseUpEvent != null)) {
                this.MouseUpEvent(sender, e);
            }
        }
        
        /// <summary>
        /// e holds keyCode and shift; the key-press method below carries keyAscii only.
        /// </summary>
        internal void RaiseOnKeyDownEvent(object sender, _DTList7Events_KeyDownEvent e) {
            if ((this.KeyDownEvent != null)) {
                this.KeyDownEvent(sender, e);
            }
        }
        
        internal void RaiseOnKeyPressEvent(object sender, _DTList7Events_KeyPressEvent e) {
            if ((this.KeyPressEvent != null)) {
                this.KeyPressEvent(sender, e);
            }
        }
        
        internal void RaiseOnKeyUpEvent(object sender, _DTList7Events_KeyUpEvent e) {
            if ((this.KeyUpEvent != null)) {
                this.KeyUpEvent(sender, e);
            }
        }
        
        /// <summary>
        /// PictureClick, PictureDblClick, ClickEvent and DblClick pass plain System.EventArgs, so
        /// their handlers get no item or position data.
        /// </summary>
        internal void RaiseOnPictureClick(object sender, System.EventArgs e) {
            if ((this.PictureClick != null)) {
                this.PictureClick(sender, e);
            }
        }
        
        internal void RaiseOnPictureDblClick(object sender, System.EventArgs e) {
            if ((this.PictureDblClick != null)) {
                this.PictureDblClick(sender, e);
            }
        }
        
        internal void RaiseOnClickEvent(object sender, System.EventArgs e) {
            if ((this.ClickEvent != null)) {
                this.ClickEvent(sender, e);
            }
        }
        
        internal void RaiseOnDblClick(object sender, System.EventArgs e) {
            if ((this.DblClick != null)) {
                this.DblClick(sender, e);
            }
        }
        
        /// <summary>
        /// e holds cancelDefault, a scrollCode and an int pos; VScroll uses the same layout.
        /// </summary>
        internal void RaiseOnHScroll(object sender, _DTList7Events_HScrollEvent e) {
            if ((this.HScroll != null)) {
                this.HScroll(sender, e);
            }
        }
        
        internal void RaiseOnVScroll(object sender, _DTList7Events_VScrollEvent e) {
            if ((this.VScroll != null)) {
                this.VScroll(sender, e);
            }
        }
        
        /// <summary>
        /// e holds the item index, edited and converted text as objects, and cancelledBy.
        /// </summary>
        internal void RaiseOnAfterEditing(object sender, _DTList7Events_AfterEditingEvent e) {
            if ((this.AfterEditing != null)) {
                this.AfterEditing(sender, e);
            }
        }
        
        /// <summary>
        /// The item editing key methods identify the item by index rather than by grid cell.
        /// </summary>
        internal void RaiseOnEditingKeyDown(object sender, _DTList7Events_EditingKeyDownEvent e) {
            if ((this.EditingKeyDown != null)) {
                this.EditingKeyDown(sender, e);
            }
        }
        
        internal void RaiseOnEditingKeyPress(object sender, _DTList7Events_EditingKeyPressEvent e) {
            if ((this.EditingKeyPress != null)) {
                this.EditingKeyPress(sender, e);
            }
        }
        
        internal void RaiseOnEditingKeyUp(object sender, _DTList7Events_EditingKeyUpEvent e) {
            if ((this.EditingKeyUp != null)) {
                this.EditingKeyUp(sender, e);
            }
        }
        
        /// <summary>
        /// e carries just the item index, as does the ExpandEvent argument.
        /// </summary>
        internal void RaiseOnCollapse(object sender, _DTList7Events_CollapseEvent e) {
            if ((this.Collapse != null)) {
                this.Collapse(sender, e);
            }
        }
        
        internal void RaiseOnExpandEvent(object sender, _DTList7Events_ExpandEvent e) {
            if ((this.ExpandEvent != null)) {
                this.ExpandEvent(sender, e);
            }
        }
        
        /// <summary>
        /// The mark and plus-minus click methods below each carry only the item index.
        /// </summary>
        internal void RaiseOnMarkClick(object sender, _DTList7Events_MarkClickEvent e) {
            if ((this.MarkClick != null)) {
                this.MarkClick(sender, e);
            }
        }
        
        internal void RaiseOnMarkDblClick(object sender, _DTList7Events_MarkDblClickEvent e) {
            if ((this.MarkDblClick != null)) {
                this.MarkDblClick(sender, e);
            }
        }
        
        internal void RaiseOnPlusMinusClick(object sender, _DTList7Events_PlusMinusClickEvent e) {
            if ((this.PlusMinusClick != null)) {
                this.PlusMinusClick(sender, e);
            }
        }
        
        internal void RaiseOnPlusMinusDblClick(object sender, _DTList7Events_PlusMinusDblClickEvent e) {
            if ((this.PlusMinusDblClick != null)) {
                this.PlusMinusDblClick(sender, e);
            }
        }
        
        /// <summary>
        /// e holds cancel, the item index, the text to edit and an ERequestEditingOptions value.
        /// </summary>
        internal void RaiseOnRequestEditing(object sender, _DTList7Events_RequestEditingEvent e) {
            if ((this.RequestEditing != null)) {
                this.RequestEditing(sender, e);
            }
        }
        
        /// <summary>
        /// e holds the cell and mouse button; GridCellDblClick's arguments call the cell field
        /// gridCell instead of objGridCell.
        /// </summary>
        internal void RaiseOnGridCellClick(object sender, _DTList7Events_GridCellClickEvent e) {
            if ((this.GridCellClick != null)) {
                this.GridCellClick(sender, e);
            }
        }
        
        /// <summary>
        /// e holds the item index and button, the same as ItemDblClick.
        /// </summary>
        internal void RaiseOnItemClick(object sender, _DTList7Events_ItemClickEvent e) {
            if ((this.ItemClick != null)) {
                this.ItemClick(sender, e);
            }
        }
        
        /// <summary>
        /// e gives itemIndex and siblingIndex.
        /// </summary>
        internal void RaiseOnItemQueryData(object sender, _DTList7Events_ItemQueryDataEvent e) {
            if ((this.ItemQueryData != null)) {
                this.ItemQueryData(sender, e);
            }
        }
        
        /// <summary>
        /// e holds the data object, effect, button, shift and double x and y; OLEDragOver adds a
        /// state code.
        /// </summary>
        internal void RaiseOnOLEDragDrop(object sender, _DTList7Events_OLEDragDropEvent e) {
            if ((this.OLEDragDrop != null)) {
                this.OLEDragDrop(sender, e);
            }
        }
        
        internal void RaiseOnOLEDragOver(object sender, _DTList7Events_OLEDragOverEvent e) {
            if ((this.OLEDragOver != null)) {
                this.OLEDragOver(sender, e);
            }
        }
        
        internal void RaiseOnGridCellDblClick(object sender, _DTList7Events_GridCellDblClickEvent e) {
            if ((this.GridCellDblClick != null)) {
                this.GridCellDblClick(sender, e);
            }
        }
        
        internal void RaiseOnItemDblClick(object sender, _DTList7Events_ItemDblClickEvent e) {
            if ((this.ItemDblClick != null)) {
                this.ItemDblClick(sender, e);
            }
        }
        
        /// <summary>
        /// BeginPage and EndPage carry the same printer object and TListPage pair as PreparePage.
        /// </summary>
        internal void RaiseOnBeginPage(object sender, _DTList7Events_BeginPageEvent e) {
            if ((this.BeginPage != null)) {
                this.BeginPage(sender, e);
            }
        }
        
        internal void RaiseOnEndPage(object sender, _DTList7Events_EndPageEvent e) {
            if ((this.EndPage != null)) {
                this.EndPage(sender, e);
            }
        }
    }
    #pragma warning restore 1591
}
