// The event sink of AxTList (004 names it, nothing declares it): receives the control's events
// through _DTList7Events and raises them on the AxTList, handing back what handlers change in ref arguments.
namespace AxTListProLibCtl {
    
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxTListEventMulticaster : TListProLibCtl._DTList7Events {
        
        private AxTList parent;
        
        public AxTListEventMulticaster(AxTList parent) {
            this.parent = parent;
        }
        
        public virtual void MouseDown(short Button, short Shift, int X, int Y) {
            _DTList7Events_MouseDownEvent mouseDownEvent = new _DTList7Events_MouseDownEvent(Button, Shift, X, Y);
            this.parent.RaiseOnMouseDownEvent(this.parent, mouseDownEvent);
        }
        
        public virtual void MouseMove(short Button, short Shift, int X, int Y) {
            _DTList7Events_MouseMoveEvent mouseMoveEvent = new _DTList7Events_MouseMoveEvent(Button, Shift, X, Y);
            this.parent.RaiseOnMouseMoveEvent(this.parent, mouseMoveEvent);
        }
        
        public virtual void MouseUp(short Button, short Shift, int X, int Y) {
            _DTList7Events_MouseUpEvent mouseUpEvent = new _DTList7Events_MouseUpEvent(Button, Shift, X, Y);
            this.parent.RaiseOnMouseUpEvent(this.parent, mouseUpEvent);
        }
        
        public virtual void KeyDown(ref short KeyCode, short Shift) {
            _DTList7Events_KeyDownEvent keyDownEvent = new _DTList7Events_KeyDownEvent(KeyCode, Shift);
            this.parent.RaiseOnKeyDownEvent(this.parent, keyDownEvent);
            KeyCode = keyDownEvent.keyCode;
        }
        
        public virtual void KeyPress(ref short KeyAscii) {
            _DTList7Events_KeyPressEvent keyPressEvent = new _DTList7Events_KeyPressEvent(KeyAscii);
            this.parent.RaiseOnKeyPressEvent(this.parent, keyPressEvent);
            KeyAscii = keyPressEvent.keyAscii;
        }
        
        public virtual void KeyUp(ref short KeyCode, short Shift) {
            _DTList7Events_KeyUpEvent keyUpEvent = new _DTList7Events_KeyUpEvent(KeyCode, Shift);
            this.parent.RaiseOnKeyUpEvent(this.parent, keyUpEvent);
            KeyCode = keyUpEvent.keyCode;
        }
        
        public virtual void PictureClick() {
            this.parent.RaiseOnPictureClick(this.parent, System.EventArgs.Empty);
        }
        
        public virtual void PictureDblClick() {
            this.parent.RaiseOnPictureDblClick(this.parent, System.EventArgs.Empty);
        }
        
        public virtual void Click() {
            this.parent.RaiseOnClickEvent(this.parent, System.EventArgs.Empty);
        }
        
        public virtual void DblClick() {
            this.parent.RaiseOnDblClick(this.parent, System.EventArgs.Empty);
        }
        
        public virtual void HScroll(ref short CancelDefault, short ScrollCode, int Pos) {
            _DTList7Events_HScrollEvent hScrollEvent = new _DTList7Events_HScrollEvent(CancelDefault, ScrollCode, Pos);
            this.parent.RaiseOnHScroll(this.parent, hScrollEvent);
            CancelDefault = hScrollEvent.cancelDefault;
        }
        
        public virtual void VScroll(ref short CancelDefault, short ScrollCode, int Pos) {
            _DTList7Events_VScrollEvent vScrollEvent = new _DTList7Events_VScrollEvent(CancelDefault, ScrollCode, Pos);
            this.parent.RaiseOnVScroll(this.parent, vScrollEvent);
            CancelDefault = vScrollEvent.cancelDefault;
        }
        
        public virtual void AfterEditing(int ItemIndex, object vEditedText, ref object vConvertedText, short CancelledBy) {
            _DTList7Events_AfterEditingEvent afterEditingEvent = new _DTList7Events_AfterEditingEvent(ItemIndex, vEditedText, vConvertedText, CancelledBy);
            this.parent.RaiseOnAfterEditing(this.parent, afterEditingEvent);
            vConvertedText = afterEditingEvent.vConvertedText;
        }
        
        public virtual void EditingKeyDown(int ItemIndex, ref short KeyCode, ref short Shift) {
            _DTList7Events_EditingKeyDownEvent editingKeyDownEvent = new _DTList7Events_EditingKeyDownEvent(ItemIndex, KeyCode, Shift);
            this.parent.RaiseOnEditingKeyDown(this.parent, editingKeyDownEvent);
            KeyCode = editingKeyDownEvent.keyCode;
            Shift = editingKeyDownEvent.shift;
        }
        
        public virtual void EditingKeyPress(int ItemIndex, ref short KeyAscii) {
            _DTList7Events_EditingKeyPressEvent editingKeyPressEvent = new _DTList7Events_EditingKeyPressEvent(ItemIndex, KeyAscii);
            this.parent.RaiseOnEditingKeyPress(this.parent, editingKeyPressEvent);
            KeyAscii = editingKeyPressEvent.keyAscii;
        }
        
        public virtual void EditingKeyUp(int ItemIndex, ref short KeyCode, ref short Shift) {
            _DTList7Events_EditingKeyUpEvent editingKeyUpEvent = new _DTList7Events_EditingKeyUpEvent(ItemIndex, KeyCode, Shift);
            this.parent.RaiseOnEditingKeyUp(this.parent, editingKeyUpEvent);
            KeyCode = editingKeyUpEvent.keyCode;
            Shift = editingKeyUpEvent.shift;
        }
        
        public virtual void Collapse(int ItemIndex) {
            _DTList7Events_CollapseEvent collapseEvent = new _DTList7Events_CollapseEvent(ItemIndex);
            this.parent.RaiseOnCollapse(this.parent, collapseEvent);
        }
        
        public virtual void Expand(int ItemIndex) {
            _DTList7Events_ExpandEvent expandEvent = new _DTList7Events_ExpandEvent(ItemIndex);
            this.parent.RaiseOnExpandEvent(this.parent, expandEvent);
        }
        
        public virtual void MarkClick(int ItemIndex) {
            _DTList7Events_MarkClickEvent markClickEvent = new _DTList7Events_MarkClickEvent(ItemIndex);
            this.parent.RaiseOnMarkClick(this.parent, markClickEvent);
        }
        
        public virtual void MarkDblClick(int ItemIndex) {
            _DTList7Events_MarkDblClickEvent markDblClickEvent = new _DTList7Events_MarkDblClickEvent(ItemIndex);
            this.parent.RaiseOnMarkDblClick(this.parent, markDblClickEvent);
        }
        
        public virtual void PlusMinusClick(int ItemIndex) {
            _DTList7Events_PlusMinusClickEvent plusMinusClickEvent = new _DTList7Events_PlusMinusClickEvent(ItemIndex);
            this.parent.RaiseOnPlusMinusClick(this.parent, plusMinusClickEvent);
        }
        
        public virtual void PlusMinusDblClick(int ItemIndex) {
            _DTList7Events_PlusMinusDblClickEvent plusMinusDblClickEvent = new _DTList7Events_PlusMinusDblClickEvent(ItemIndex);
            this.parent.RaiseOnPlusMinusDblClick(this.parent, plusMinusDblClickEvent);
        }
        
        public virtual void RequestEditing(ref short Cancel, int ItemIndex, ref object TextToEdit, ref TListProLibCtl.ERequestEditingOptions Options) {
            _DTList7Events_RequestEditingEvent requestEditingEvent = new _DTList7Events_RequestEditingEvent(Cancel, ItemIndex, TextToEdit, Options);
            this.parent.RaiseOnRequestEditing(this.parent, requestEditingEvent);
            Cancel = requestEditingEvent.cancel;
            TextToEdit = requestEditingEvent.textToEdit;
            Options = requestEditingEvent.options;
        }
        
        public virtual void GridCellClick(TListProLibCtl.TListGridCell objGridCell, short Button) {
            _DTList7Events_GridCellClickEvent gridCellClickEvent = new _DTList7Events_GridCellClickEvent(objGridCell, Button);
            this.parent.RaiseOnGridCellClick(this.parent, gridCellClickEvent);
        }
        
        public virtual void ItemClick(int ItemIndex, short Button) {
            _DTList7Events_ItemClickEvent itemClickEvent = new _DTList7Events_ItemClickEvent(ItemIndex, Button);
            this.parent.RaiseOnItemClick(this.parent, itemClickEvent);
        }
        
        public virtual void ItemQueryData(int ItemIndex, int SiblingIndex) {
            _DTList7Events_ItemQueryDataEvent itemQueryDataEvent = new _DTList7Events_ItemQueryDataEvent(ItemIndex, SiblingIndex);
            this.parent.RaiseOnItemQueryData(this.parent, itemQueryDataEvent);
        }
        
        public virtual void OLEDragDrop(TListProLibCtl.TListDataObject data, ref int Effect, short Button, short Shift, double X, double Y) {
            _DTList7Events_OLEDragDropEvent oLEDragDropEvent = new _DTList7Events_OLEDragDropEvent(data, Effect, Button, Shift, X, Y);
            this.parent.RaiseOnOLEDragDrop(this.parent, oLEDragDropEvent);
            Effect = oLEDragDropEvent.effect;
        }
        
        public virtual void OLEDragOver(TListProLibCtl.TListDataObject data, ref int Effect, short Button, short Shift, double X, double Y, short State) {
            _DTList7Events_OLEDragOverEvent oLEDragOverEvent = new _DTList7Events_OLEDragOverEvent(data, Effect, Button, Shift, X, Y, State);
            this.parent.RaiseOnOLEDragOver(this.parent, oLEDragOverEvent);
            Effect = oLEDragOverEvent.effect;
        }
        
        public virtual void GridCellDblClick(TListProLibCtl.TListGridCell GridCell, short Button) {
            _DTList7Events_GridCellDblClickEvent gridCellDblClickEvent = new _DTList7Events_GridCellDblClickEvent(GridCell, Button);
            this.parent.RaiseOnGridCellDblClick(this.parent, gridCellDblClickEvent);
        }
        
        public virtual void ItemDblClick(int ItemIndex, short Button) {
            _DTList7Events_ItemDblClickEvent itemDblClickEvent = new _DTList7Events_ItemDblClickEvent(ItemIndex, Button);
            this.parent.RaiseOnItemDblClick(this.parent, itemDblClickEvent);
        }
        
        public virtual void BeginPage(object PrinterObject, TListProLibCtl.TListPage objCurrPage) {
            _DTList7Events_BeginPageEvent beginPageEvent = new _DTList7Events_BeginPageEvent(PrinterObject, objCurrPage);
            this.parent.RaiseOnBeginPage(this.parent, beginPageEvent);
        }
        
        public virtual void EndPage(object PrinterObject, TListProLibCtl.TListPage objCurrPage) {
            _DTList7Events_EndPageEvent endPageEvent = new _DTList7Events_EndPageEvent(PrinterObject, objCurrPage);
            this.parent.RaiseOnEndPage(this.parent, endPageEvent);
        }
        
        public virtual void PreparePage(object PrinterObject, TListProLibCtl.TListPage objCurrPage) {
            _DTList7Events_PreparePageEvent preparePageEvent = new _DTList7Events_PreparePageEvent(PrinterObject, objCurrPage);
            this.parent.RaiseOnPreparePage(this.parent, preparePageEvent);
        }
        
        public virtual void AutoDragRequest(ref int SourceItem, ref short Cancel) {
            _DTList7Events_AutoDragRequestEvent autoDragRequestEvent = new _DTList7Events_AutoDragRequestEvent(SourceItem, Cancel);
            this.parent.RaiseOnAutoDragRequest(this.parent, autoDragRequestEvent);
            SourceItem = autoDragRequestEvent.sourceItem;
            Cancel = autoDragRequestEvent.cancel;
        }
        
        public virtual void AutoDragComplete(TListProLibCtl.TList SourceControl, int lSourceItem, int lTargetItem, ref short Operation, ref short Cancel) {
            _DTList7Events_AutoDragCompleteEvent autoDragCompleteEvent = new _DTList7Events_AutoDragCompleteEvent(SourceControl, lSourceItem, lTargetItem, Operation, Cancel);
            this.parent.RaiseOnAutoDragComplete(this.parent, autoDragCompleteEvent);
            Operation = autoDragCompleteEvent.operation;
            Cancel = autoDragCompleteEvent.cancel;
        }
        
        public virtual void TitlesResize(TListProLibCtl.TListGrid objGrid, short RowOrColumnFlag, int lRowOrColumnIndex, int lSize) {
            _DTList7Events_TitlesResizeEvent titlesResizeEvent = new _DTList7Events_TitlesResizeEvent(objGrid, RowOrColumnFlag, lRowOrColumnIndex, lSize);
            this.parent.RaiseOnTitlesResize(this.parent, titlesResizeEvent);
        }
        
        public virtual void MouseWheel(short Direction, short Button, short Shift, int X, int Y) {
            _DTList7Events_MouseWheelEvent mouseWheelEvent = new _DTList7Events_MouseWheelEvent(Direction, Button, Shift, X, Y);
            this.parent.RaiseOnMouseWheelEvent(this.parent, mouseWheelEvent);
        }
        
        public virtual void GridCellRequestEditing(ref short Cancel, ref object vTextToEdit, TListProLibCtl.TListGridCell objGridCell, ref object vOptions) {
            _DTList7Events_GridCellRequestEditingEvent gridCellRequestEditingEvent = new _DTList7Events_GridCellRequestEditingEvent(Cancel, vTextToEdit, objGridCell, vOptions);
            this.parent.RaiseOnGridCellRequestEditing(this.parent, gridCellRequestEditingEvent);
            Cancel = gridCellRequestEditingEvent.cancel;
            vTextToEdit = gridCellRequestEditingEvent.vTextToEdit;
            vOptions = gridCellRequestEditingEvent.vOptions;
        }
        
        public virtual void GridCellAfterEditing(object vEditedText, ref object vConvertedText, TListProLibCtl.TListGridCell objGridCell, short CancelledBy) {
            _DTList7Events_GridCellAfterEditingEvent gridCellAfterEditingEvent = new _DTList7Events_GridCellAfterEditingEvent(vEditedText, vConvertedText, objGridCell, CancelledBy);
            this.parent.RaiseOnGridCellAfterEditing(this.parent, gridCellAfterEditingEvent);
            vConvertedText = gridCellAfterEditingEvent.vConvertedText;
        }
        
        public virtual void GridCellEditingKeyDown(TListProLibCtl.TListGridCell objGridCell, ref short KeyCode, short Shift) {
            _DTList7Events_GridCellEditingKeyDownEvent gridCellEditingKeyDownEvent = new _DTList7Events_GridCellEditingKeyDownEvent(objGridCell, KeyCode, Shift);
            this.parent.RaiseOnGridCellEditingKeyDown(this.parent, gridCellEditingKeyDownEvent);
            KeyCode = gridCellEditingKeyDownEvent.keyCode;
        }
        
        public virtual void GridCellEditingKeyPress(TListProLibCtl.TListGridCell objGridCell, ref short KeyAscii) {
            _DTList7Events_GridCellEditingKeyPressEvent gridCellEditingKeyPressEvent = new _DTList7Events_GridCellEditingKeyPressEvent(objGridCell, KeyAscii);
            this.parent.RaiseOnGridCellEditingKeyPress(this.parent, gridCellEditingKeyPressEvent);
            KeyAscii = gridCellEditingKeyPressEvent.keyAscii;
        }
        
        public virtual void GridCellEditingKeyUp(TListProLibCtl.TListGridCell objGridCell, ref short KeyCode, short Shift) {
            _DTList7Events_GridCellEditingKeyUpEvent gridCellEditingKeyUpEvent = new _DTList7Events_GridCellEditingKeyUpEvent(objGridCell, KeyCode, Shift);
            this.parent.RaiseOnGridCellEditingKeyUp(this.parent, gridCellEditingKeyUpEvent);
            KeyCode = gridCellEditingKeyUpEvent.keyCode;
        }
        
        public virtual void GridCellEditingChange(int lItemIndex, TListProLibCtl.TListGridCell objGridCell, TListProLibCtl.TListEditingChangeInfo objChangeInfo) {
            _DTList7Events_GridCellEditingChangeEvent gridCellEditingChangeEvent = new _DTList7Events_GridCellEditingChangeEvent(lItemIndex, objGridCell, objChangeInfo);
            this.parent.RaiseOnGridCellEditingChange(this.parent, gridCellEditingChangeEvent);
        }
        
        public virtual void ItemEditingChange(int lItemIndex, TListProLibCtl.TListEditingChangeInfo objChangeInfo) {
            _DTList7Events_ItemEditingChangeEvent itemEditingChangeEvent = new _DTList7Events_ItemEditingChangeEvent(lItemIndex, objChangeInfo);
            this.parent.RaiseOnItemEditingChange(this.parent, itemEditingChangeEvent);
        }
        
        public virtual void OLEStartDrag(TListProLibCtl.TListDataObject data, ref int AllowedEffects) {
            _DTList7Events_OLEStartDragEvent oLEStartDragEvent = new _DTList7Events_OLEStartDragEvent(data, AllowedEffects);
            this.parent.RaiseOnOLEStartDrag(this.parent, oLEStartDragEvent);
            AllowedEffects = oLEStartDragEvent.allowedEffects;
        }
        
        public virtual void OLECompleteDrag(ref int Effect) {
            _DTList7Events_OLECompleteDragEvent oLECompleteDragEvent = new _DTList7Events_OLECompleteDragEvent(Effect);
            this.parent.RaiseOnOLECompleteDrag(this.parent, oLECompleteDragEvent);
            Effect = oLECompleteDragEvent.effect;
        }
        
        public virtual void OLEGiveFeedback(ref int Effect, ref bool DefaultCursors) {
            _DTList7Events_OLEGiveFeedbackEvent oLEGiveFeedbackEvent = new _DTList7Events_OLEGiveFeedbackEvent(Effect, DefaultCursors);
            this.parent.RaiseOnOLEGiveFeedback(this.parent, oLEGiveFeedbackEvent);
            Effect = oLEGiveFeedbackEvent.effect;
            DefaultCursors = oLEGiveFeedbackEvent.defaultCursors;
        }
        
        public virtual void OLESetData(TListProLibCtl.TListDataObject data, ref short DataFormat) {
            _DTList7Events_OLESetDataEvent oLESetDataEvent = new _DTList7Events_OLESetDataEvent(data, DataFormat);
            this.parent.RaiseOnOLESetData(this.parent, oLESetDataEvent);
            DataFormat = oLESetDataEvent.dataFormat;
        }
        
        public virtual void ItemActivate(int lItemIndex, int lReserved) {
            _DTList7Events_ItemActivateEvent itemActivateEvent = new _DTList7Events_ItemActivateEvent(lItemIndex, lReserved);
            this.parent.RaiseOnItemActivate(this.parent, itemActivateEvent);
        }
        
        public virtual void ItemDeactivate(int lItemIndex, int lReserved) {
            _DTList7Events_ItemDeactivateEvent itemDeactivateEvent = new _DTList7Events_ItemDeactivateEvent(lItemIndex, lReserved);
            this.parent.RaiseOnItemDeactivate(this.parent, itemDeactivateEvent);
        }
        
        public virtual void GridCellActivate(TListProLibCtl.TListGridCell objGridCell, int lReserved) {
            _DTList7Events_GridCellActivateEvent gridCellActivateEvent = new _DTList7Events_GridCellActivateEvent(objGridCell, lReserved);
            this.parent.RaiseOnGridCellActivate(this.parent, gridCellActivateEvent);
        }
        
        public virtual void GridCellDeactivate(TListProLibCtl.TListGridCell objGridCell, int lReserved) {
            _DTList7Events_GridCellDeactivateEvent gridCellDeactivateEvent = new _DTList7Events_GridCellDeactivateEvent(objGridCell, lReserved);
            this.parent.RaiseOnGridCellDeactivate(this.parent, gridCellDeactivateEvent);
        }
        
        public virtual void GridRowActivate(TListProLibCtl.TListRowDef objGridRow, int lReserved) {
            _DTList7Events_GridRowActivateEvent gridRowActivateEvent = new _DTList7Events_GridRowActivateEvent(objGridRow, lReserved);
            this.parent.RaiseOnGridRowActivate(this.parent, gridRowActivateEvent);
        }
        
        public virtual void GridRowDeactivate(TListProLibCtl.TListRowDef objGridRow, int lReserved) {
            _DTList7Events_GridRowDeactivateEvent gridRowDeactivateEvent = new _DTList7Events_GridRowDeactivateEvent(objGridRow, lReserved);
            this.parent.RaiseOnGridRowDeactivate(this.parent, gridRowDeactivateEvent);
        }
        
        public virtual void DragOverEx(TListProLibCtl.TList SourceControl, double X, double Y, short State) {
            _DTList7Events_DragOverExEvent dragOverExEvent = new _DTList7Events_DragOverExEvent(SourceControl, X, Y, State);
            this.parent.RaiseOnDragOverEx(this.parent, dragOverExEvent);
        }
        
        public virtual void DragDropEx(TListProLibCtl.TList SourceControl, double X, double Y) {
            _DTList7Events_DragDropExEvent dragDropExEvent = new _DTList7Events_DragDropExEvent(SourceControl, X, Y);
            this.parent.RaiseOnDragDropEx(this.parent, dragDropExEvent);
        }
        
        public virtual void GridColumnTitleClick(TListProLibCtl.TListGridCell objColTitleCell, TListProLibCtl.TListColDef objGridCol, short Button) {
            _DTList7Events_GridColumnTitleClickEvent gridColumnTitleClickEvent = new _DTList7Events_GridColumnTitleClickEvent(objColTitleCell, objGridCol, Button);
            this.parent.RaiseOnGridColumnTitleClick(this.parent, gridColumnTitleClickEvent);
        }
        
        public virtual void GridRowTitleClick(TListProLibCtl.TListGridCell objRowTitleCell, TListProLibCtl.TListRowDef objGridRow, short Button) {
            _DTList7Events_GridRowTitleClickEvent gridRowTitleClickEvent = new _DTList7Events_GridRowTitleClickEvent(objRowTitleCell, objGridRow, Button);
            this.parent.RaiseOnGridRowTitleClick(this.parent, gridRowTitleClickEvent);
        }
        
        public virtual void GridCornerTitleClick(TListProLibCtl.TListGridCell objCornerTitleCell, short Button) {
            _DTList7Events_GridCornerTitleClickEvent gridCornerTitleClickEvent = new _DTList7Events_GridCornerTitleClickEvent(objCornerTitleCell, Button);
            this.parent.RaiseOnGridCornerTitleClick(this.parent, gridCornerTitleClickEvent);
        }
    }
}
