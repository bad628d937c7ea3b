/*
 * Receives every notification of the _DTList7Events interface and hands each one to a matching
 * delegate held in a public field, or drops it when that field is null. The class is hidden from
 * type-library browsers, and ClassInterfaceType.None means COM gets no class interface for it, so
 * COM sees it only as an _DTList7Events implementation. Every event method has the same shape:
 * test its own delegate field, then invoke it with the same arguments in the same order, passing
 * ref parameters through by reference. The internal constructor leaves every delegate null and the
 * int field at zero, so only code in this assembly can create instances, and that code wires them
 * up by assigning the fields.
 */
namespace TListProLibCtl {
    using System.Runtime.InteropServices;
    using stdole;


    // Event sink helper for _DTList7Events

    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DTList7Events_SinkHelper : _DTList7Events {
        /// <summary>
        /// There is one delegate field per event method below, each typed to match that method's
        /// signature exactly. Assigning with = replaces any handler already stored, while += builds
        /// a multicast delegate so that several handlers run in order for one event.
        /// </summary>
        public _DTList7Events_PreparePageEventHandler m_PreparePageDelegate;
        public _DTList7Events_AutoDragRequestEventHandler m_AutoDragRequestDelegate;
        public _DTList7Events_AutoDragCompleteEventHandler m_AutoDragCompleteDelegate;
        public _DTList7Events_TitlesResizeEventHandler m_TitlesResizeDelegate;
        public _DTList7Events_MouseWheelEventHandler m_MouseWheelDelegate;
        public _DTList7Events_GridCellRequestEditingEventHandler m_GridCellRequestEditingDelegate;
        public _DTList7Events_GridCellAfterEditingEventHandler m_GridCellAfterEditingDelegate;
        public _DTList7Events_GridCellEditingKeyDownEventHandler m_GridCellEditingKeyDownDelegate;
        public _DTList7Events_GridCellEditingKeyPressEventHandler m_GridCellEditingKeyPressDelegate;
        public _DTList7Events_GridCellEditingKeyUpEventHandler m_GridCellEditingKeyUpDelegate;
        public _DTList7Events_GridCellEditingChangeEventHandler m_GridCellEditingChangeDelegate;
        public _DTList7Events_ItemEditingChangeEventHandler m_ItemEditingChangeDelegate;
        public _DTList7Events_OLEStartDragEventHandler m_OLEStartDragDelegate;
        public _DTList7Events_OLECompleteDragEventHandler m_OLECompleteDragDelegate;
        public _DTList7Events_OLEGiveFeedbackEventHandler m_OLEGiveFeedbackDelegate;
        public _DTList7Events_OLESetDataEventHandler m_OLESetDataDelegate;
        public _DTList7Events_ItemActivateEventHandler m_ItemActivateDelegate;
        public _DTList7Events_ItemDeactivateEventHandler m_ItemDeactivateDelegate;
        public _DTList7Events_GridCellActivateEventHandler m_GridCellActivateDelegate;
        public _DTList7Events_GridCellDeactivateEventHandler m_GridCellDeactivateDelegate;
        public _DTList7Events_GridRowActivateEventHandler m_GridRowActivateDelegate;
        public _DTList7Events_GridRowDeactivateEventHandler m_GridRowDeactivateDelegate;
        public _DTList7Events_DragOverExEventHandler m_DragOverExDelegate;
        public _DTList7Events_DragDropExEventHandler m_DragDropExDelegate;
        public _DTList7Events_GridColumnTitleClickEventHandler m_GridColumnTitleClickDelegate;
        public _DTList7Events_GridRowTitleClickEventHandler m_GridRowTitleClickDelegate;
        public _DTList7Events_GridCornerTitleClickEventHandler m_GridCornerTitleClickDelegate;
        public _DTList7Events_MouseDownEventHandler m_MouseDownDelegate;
        public _DTList7Events_MouseMoveEventHandler m_MouseMoveDelegate;
        public _DTList7Events_MouseUpEventHandler m_MouseUpDelegate;
        public _DTList7Events_KeyDownEventHandler m_KeyDownDelegate;
        public _DTList7Events_KeyPressEventHandler m_KeyPressDelegate;
        public _DTList7Events_KeyUpEventHandler m_KeyUpDelegate;
        public _DTList7Events_PictureClickEventHandler m_PictureClickDelegate;
        public _DTList7Events_PictureDblClickEventHandler m_PictureDblClickDelegate;
        public _DTList7Events_ClickEventHandler m_ClickDelegate;
        public _DTList7Events_DblClickEventHandler m_DblClickDelegate;
        public _DTList7Events_HScrollEventHandler m_HScrollDelegate;
        public _DTList7Events_VScrollEventHandler m_VScrollDelegate;
        public _DTList7Events_AfterEditingEventHandler m_AfterEditingDelegate;
        public _DTList7Events_EditingKeyDownEventHandler m_EditingKeyDownDelegate;
        public _DTList7Events_EditingKeyPressEventHandler m_EditingKeyPressDelegate;
        public _DTList7Events_EditingKeyUpEventHandler m_EditingKeyUpDelegate;
        public _DTList7Events_CollapseEventHandler m_CollapseDelegate;
        public _DTList7Events_ExpandEventHandler m_ExpandDelegate;
        public _DTList7Events_MarkClickEventHandler m_MarkClickDelegate;
        public _DTList7Events_MarkDblClickEventHandler m_MarkDblClickDelegate;
        public _DTList7Events_PlusMinusClickEventHandler m_PlusMinusClickDelegate;
        public _DTList7Events_PlusMinusDblClickEventHandler m_PlusMinusDblClickDelegate;
        public _DTList7Events_RequestEditingEventHandler m_RequestEditingDelegate;
        public _DTList7Events_GridCellClickEventHandler m_GridCellClickDelegate;
        public _DTList7Events_ItemClickEventHandler m_ItemClickDelegate;
        public _DTList7Events_ItemQueryDataEventHandler m_ItemQueryDataDelegate;
        public _DTList7Events_OLEDragDropEventHandler m_OLEDragDropDelegate;
        public _DTList7Events_OLEDragOverEventHandler m_OLEDragOverDelegate;
        public _DTList7Events_GridCellDblClickEventHandler m_GridCellDblClickDelegate;
        public _DTList7Events_ItemDblClickEventHandler m_ItemDblClickDelegate;
        public _DTList7Events_BeginPageEventHandler m_BeginPageDelegate;
        public _DTList7Events_EndPageEventHandler m_EndPageDelegate;

        /// <summary>
        /// No method in this class reads this int; the constructor is the only place here that
        /// writes it, setting it to 0, so whatever code assigns it later decides its meaning.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// PreparePage, BeginPage and EndPage share the (object, TListPage) signature but each has
        /// its own field, so a handler attached to one of them does not fire for the other two.
        /// </summary>
        public void PreparePage(object a, TListPage b) {
            // With no handler stored the call returns at once and nothing runs, which is how every
            // event method here behaves until its field is set.
            if (m_PreparePageDelegate != null)
                m_PreparePageDelegate(a, b);
        }

        /// <summary>
        /// Both arguments are ref, so a handler can overwrite them and the new values go back to
        /// whoever raised AutoDragRequest; with no handler the caller gets its own values back
        /// unchanged.
        /// </summary>
        public void AutoDragRequest(ref int a, ref short b) {
            // If the field holds a multicast delegate, C# runs the handlers in order and each one
            // sees the ref values as the previous one left them. For example, with two handlers
            // where the first sets b to 1, the second sees 1, and the caller receives whatever the
            // second leaves.
            if (m_AutoDragRequestDelegate != null)
                m_AutoDragRequestDelegate(ref a, ref b);
        }

        /// <summary>
        /// This method mixes by-value and ref arguments: a, b and c reach the handler as passed in
        /// and cannot be changed for the caller, while d and e can.
        /// </summary>
        public void AutoDragComplete(TList a, int b, int c, ref short d, ref short e) {
            if (m_AutoDragCompleteDelegate != null)
                m_AutoDragCompleteDelegate(a, b, c, ref d, ref e);
        }

        public void TitlesResize(TListGrid a, short b, int c, int d) {
            if (m_TitlesResizeDelegate != null)
                m_TitlesResizeDelegate(a, b, c, d);
        }

        /// <summary>
        /// All five arguments are plain values and the method returns void, so nothing a handler
        /// does here flows back to the caller.
        /// </summary>
        public void MouseWheel(short a, short b, short c, int d, int e) {
            if (m_MouseWheelDelegate != null)
                m_MouseWheelDelegate(a, b, c, d, e);
        }

        /// <summary>
        /// The ref object arguments b and d let a handler replace either with a different object,
        /// including null, and the caller receives that replacement. Because c is passed by value,
        /// reassigning it inside the handler has no effect outside.
        /// </summary>
        public void GridCellRequestEditing(ref short a, ref object b, TListGridCell c, ref object d) {
            if (m_GridCellRequestEditingDelegate != null)
                m_GridCellRequestEditingDelegate(ref a, ref b, c, ref d);
        }

        public void GridCellAfterEditing(object a, ref object b, TListGridCell c, short d) {
            if (m_GridCellAfterEditingDelegate != null)
                m_GridCellAfterEditingDelegate(a, ref b, c, d);
        }

        /// <summary>
        /// The grid-cell editing key methods identify their target with a TListGridCell, whereas
        /// EditingKeyDown, EditingKeyPress and EditingKeyUp further down use an int. Only b is ref
        /// here, so the short c is read-only for the caller.
        /// </summary>
        public void GridCellEditingKeyDown(TListGridCell a, ref short b, short c) {
            if (m_GridCellEditingKeyDownDelegate != null)
                m_GridCellEditingKeyDownDelegate(a, ref b, c);
        }

        public void GridCellEditingKeyPress(TListGridCell a, ref short b) {
            if (m_GridCellEditingKeyPressDelegate != null)
                m_GridCellEditingKeyPressDelegate(a, ref b);
        }

        public void GridCellEditingKeyUp(TListGridCell a, ref short b, short c) {
            if (m_GridCellEditingKeyUpDelegate != null)
                m_GridCellEditingKeyUpDelegate(a, ref b, c);
        }

        /// <summary>
        /// Both editing-change events pass their TListEditingChangeInfo and TListGridCell arguments
        /// by value, so a handler cannot replace either object for the caller.
        /// </summary>
        public void GridCellEditingChange(int a, TListGridCell b, TListEditingChangeInfo c) {
            if (m_GridCellEditingChangeDelegate != null)
                m_GridCellEditingChangeDelegate(a, b, c);
        }

        public void ItemEditingChange(int a, TListEditingChangeInfo b) {
            if (m_ItemEditingChangeDelegate != null)
                m_ItemEditingChangeDelegate(a, b);
        }

        /// <summary>
        /// OLEStartDrag, OLECompleteDrag, OLEGiveFeedback, OLESetData, and OLEDragDrop and
        /// OLEDragOver further down, each carry at least one ref int or ref short. A handler can
        /// change that value for the caller, and one that leaves it alone returns the caller's
        /// value as it was.
        /// </summary>
        public void OLEStartDrag(TListDataObject a, ref int b) {
            if (m_OLEStartDragDelegate != null)
                m_OLEStartDragDelegate(a, ref b);
        }

        public void OLECompleteDrag(ref int a) {
            if (m_OLECompleteDragDelegate != null)
                m_OLECompleteDragDelegate(ref a);
        }

        /// <summary>
        /// b is the only bool in the interface and, being ref, it returns to the caller as the last
        /// handler leaves it, or unchanged when no handler is attached.
        /// </summary>
        public void OLEGiveFeedback(ref int a, ref bool b) {
            if (m_OLEGiveFeedbackDelegate != null)
                m_OLEGiveFeedbackDelegate(ref a, ref b);
        }

        public void OLESetData(TListDataObject a, ref short b) {
            if (m_OLESetDataDelegate != null)
                m_OLESetDataDelegate(a, ref b);
        }

        /// <summary>
        /// The Activate and Deactivate pairs for items, grid cells and grid rows each use separate
        /// fields, so subscribing to one half of a pair does not subscribe to the other.
        /// </summary>
        public void ItemActivate(int a, int b) {
            if (m_ItemActivateDelegate != null)
                m_ItemActivateDelegate(a, b);
        }

        public void ItemDeactivate(int a, int b) {
            if (m_ItemDeactivateDelegate != null)
                m_ItemDeactivateDelegate(a, b);
        }

        public void GridCellActivate(TListGridCell a, int b) {
            if (m_GridCellActivateDelegate != null)
                m_GridCellActivateDelegate(a, b);
        }

        public void GridCellDeactivate(TListGridCell a, int b) {
            if (m_GridCellDeactivateDelegate != null)
                m_GridCellDeactivateDelegate(a, b);
        }

        public void GridRowActivate(TListRowDef a, int b) {
            if (m_GridRowActivateDelegate != null)
                m_GridRowActivateDelegate(a, b);
        }

        public void GridRowDeactivate(TListRowDef a, int b) {
            if (m_GridRowDeactivateDelegate != null)
                m_GridRowDeactivateDelegate(a, b);
        }

        /// <summary>
        /// DragOverEx carries a trailing short that DragDropEx lacks; every argument is by value in
        /// both, so neither method passes anything from a handler back to the caller.
        /// </summary>
        public void DragOverEx(TList a, double b, double c, short d) {
            if (m_DragOverExDelegate != null)
                m_DragOverExDelegate(a, b, c, d);
        }

        public void DragDropEx(TList a, double b, double c) {
            if (m_DragDropExDelegate != null)
                m_DragDropExDelegate(a, b, c);
        }

        /// <summary>
        /// Column, row and corner title clicks go to three separate fields even though all three
        /// start with a TListGridCell; only the column and row forms add a definition object before
        /// the short.
        /// </summary>
        public void GridColumnTitleClick(TListGridCell a, TListColDef b, short c) {
            if (m_GridColumnTitleClickDelegate != null)
                m_GridColumnTitleClickDelegate(a, b, c);
        }

        public void GridRowTitleClick(TListGridCell a, TListRowDef b, short c) {
            if (m_GridRowTitleClickDelegate != null)
                m_GridRowTitleClickDelegate(a, b, c);
        }

        public void GridCornerTitleClick(TListGridCell a, short b) {
            if (m_GridCornerTitleClickDelegate != null)
                m_GridCornerTitleClickDelegate(a, b);
        }

        /// <summary>
        /// MouseDown, MouseMove and MouseUp share one parameter shape but have distinct delegate
        /// types, so one method can be attached to all three as a method group, though each field
        /// must still be assigned on its own.
        /// </summary>
        public void MouseDown(short a, short b, int c, int d) {
            if (m_MouseDownDelegate != null)
                m_MouseDownDelegate(a, b, c, d);
        }

        public void MouseMove(short a, short b, int c, int d) {
            if (m_MouseMoveDelegate != null)
                m_MouseMoveDelegate(a, b, c, d);
        }

        public void MouseUp(short a, short b, int c, int d) {
            if (m_MouseUpDelegate != null)
                m_MouseUpDelegate(a, b, c, d);
        }

        /// <summary>
        /// KeyDown and KeyUp pass a by ref and b by value, while KeyPress passes only a, by ref; a
        /// handler can change that short, and the caller receives the changed value.
        /// </summary>
        public void KeyDown(ref short a, short b) {
            if (m_KeyDownDelegate != null)
                m_KeyDownDelegate(ref a, b);
        }

        public void KeyPress(ref short a) {
            if (m_KeyPressDelegate != null)
                m_KeyPressDelegate(ref a);
        }

        public void KeyUp(ref short a, short b) {
            if (m_KeyUpDelegate != null)
                m_KeyUpDelegate(ref a, b);
        }

        /// <summary>
        /// PictureClick, PictureDblClick, Click and DblClick pass no arguments, so a handler learns
        /// nothing from the call beyond the fact that it ran.
        /// </summary>
        public void PictureClick() {
            if (m_PictureClickDelegate != null)
                m_PictureClickDelegate();
        }

        public void PictureDblClick() {
            if (m_PictureDblClickDelegate != null)
                m_PictureDblClickDelegate();
        }

        public void Click() {
            if (m_ClickDelegate != null)
                m_ClickDelegate();
        }

        public void DblClick() {
            if (m_DblClickDelegate != null)
                m_DblClickDelegate();
        }

        /// <summary>
        /// HScroll and VScroll take the same argument shape; only a is ref, so changes a handler
        /// makes to b or c stay inside the handler.
        /// </summary>
        public void HScroll(ref short a, short b, int c) {
            if (m_HScrollDelegate != null)
                m_HScrollDelegate(ref a, b, c);
        }

        public void VScroll(ref short a, short b, int c) {
            if (m_VScrollDelegate != null)
                m_VScrollDelegate(ref a, b, c);
        }

        /// <summary>
        /// Unlike GridCellAfterEditing, the int comes first and the ref object third, so handlers
        /// for the two events cannot be swapped even though each carries one ref object.
        /// </summary>
        public void AfterEditing(int a, object b, ref object c, short d) {
            if (m_AfterEditingDelegate != null)
                m_AfterEditingDelegate(a, b, ref c, d);
        }

        /// <summary>
        /// Both shorts are ref here, whereas KeyDown and GridCellEditingKeyDown pass their second
        /// short by value.
        /// </summary>
        public void EditingKeyDown(int a, ref short b, ref short c) {
            if (m_EditingKeyDownDelegate != null)
                m_EditingKeyDownDelegate(a, ref b, ref c);
        }

        public void EditingKeyPress(int a, ref short b) {
            if (m_EditingKeyPressDelegate != null)
                m_EditingKeyPressDelegate(a, ref b);
        }

        public void EditingKeyUp(int a, ref short b, ref short c) {
            if (m_EditingKeyUpDelegate != null)
                m_EditingKeyUpDelegate(a, ref b, ref c);
        }

        /// <summary>
        /// Collapse, Expand, MarkClick, MarkDblClick, PlusMinusClick and PlusMinusDblClick each
        /// take a single int by value, so they only notify and nothing flows back.
        /// </summary>
        public void Collapse(int a) {
            if (m_CollapseDelegate != null)
                m_CollapseDelegate(a);
        }

        public void Expand(int a) {
            if (m_ExpandDelegate != null)
                m_ExpandDelegate(a);
        }

        public void MarkClick(int a) {
            if (m_MarkClickDelegate != null)
                m_MarkClickDelegate(a);
        }

        public void MarkDblClick(int a) {
            if (m_MarkDblClickDelegate != null)
                m_MarkDblClickDelegate(a);
        }

        public void PlusMinusClick(int a) {
            if (m_PlusMinusClickDelegate != null)
                m_PlusMinusClickDelegate(a);
        }

        public void PlusMinusDblClick(int a) {
            if (m_PlusMinusDblClickDelegate != null)
                m_PlusMinusDblClickDelegate(a);
        }

        /// <summary>
        /// Three of the four arguments are ref, including the ERequestEditingOptions enum d, so a
        /// handler can change a, c and d for the caller while b arrives as a copy.
        /// </summary>
        public void RequestEditing(ref short a, int b, ref object c, ref ERequestEditingOptions d) {
            if (m_RequestEditingDelegate != null)
                m_RequestEditingDelegate(ref a, b, ref c, ref d);
        }

        public void GridCellClick(TListGridCell a, short b) {
            if (m_GridCellClickDelegate != null)
                m_GridCellClickDelegate(a, b);
        }

        public void ItemClick(int a, short b) {
            if (m_ItemClickDelegate != null)
                m_ItemClickDelegate(a, b);
        }

        /// <summary>
        /// ItemQueryData has no ref arguments and a void return, so a handler cannot hand any data
        /// back through this call itself.
        /// </summary>
        public void ItemQueryData(int a, int b) {
            if (m_ItemQueryDataDelegate != null)
                m_ItemQueryDataDelegate(a, b);
        }

        /// <summary>
        /// OLEDragDrop and OLEDragOver differ only by the trailing short g on OLEDragOver; in both,
        /// b is the only argument passed by ref.
        /// </summary>
        public void OLEDragDrop(TListDataObject a, ref int b, short c, short d, double e, double f) {
            if (m_OLEDragDropDelegate != null)
                m_OLEDragDropDelegate(a, ref b, c, d, e, f);
        }

        public void OLEDragOver(TListDataObject a, ref int b, short c, short d, double e, double f, short g) {
            if (m_OLEDragOverDelegate != null)
                m_OLEDragOverDelegate(a, ref b, c, d, e, f, g);
        }

        public void GridCellDblClick(TListGridCell a, short b) {
            if (m_GridCellDblClickDelegate != null)
                m_GridCellDblClickDelegate(a, b);
        }

        public void ItemDblClick(int a, short b) {
            if (m_ItemDblClickDelegate != null)
                m_ItemDblClickDelegate(a, b);
        }

        /// <summary>
        /// BeginPage repeats PreparePage's signature but fires only the delegate stored in
        /// m_BeginPageDelegate.
        /// </summary>
        public void BeginPage(object a, TListPage b) {
            if (m_BeginPageDelegate != null)
                m_BeginPageDelegate(a, b);
        }

        public void EndPage(object a, TListPage b) {
            if (m_EndPageDelegate != null)
                m_EndPageDelegate(a, b);
        }

        /// <summary>
        /// Only code in the same assembly can call this constructor. It sets m_dwCookie to 0 and
        /// every delegate to null, so a new instance does nothing for any event until its fields
        /// are assigned.
        /// </summary>
        internal _DTList7Events_SinkHelper() {
            m_dwCookie = 0;
            m_PreparePageDelegate = null;
            m_AutoDragRequestDelegate = null;
            m_AutoDragCompleteDelegate = null;
            m_TitlesResizeDelegate = null;
            m_MouseWheelDelegate = null;
            m_GridCellRequestEditingDelegate = null;
            m_GridCellAfterEditingDelegate = null;
            m_GridCellEditingKeyDownDelegate = null;
            m_GridCellEditingKeyPressDelegate = null;
            m_GridCellEditingKeyUpDelegate = null;
            m_GridCellEditingChangeDelegate = null;
            m_ItemEditingChangeDelegate = null;
            m_OLEStartDragDelegate = null;
            m_OLECompleteDragDelegate = null;
            m_OLEGiveFeedbackDelegate = null;
            m_OLESetDataDelegate = null;
            m_ItemActivateDelegate = null;
            m_ItemDeactivateDelegate = null;
            m_GridCellActivateDelegate = null;
            m_GridCellDeactivateDelegate = null;
            m_GridRowActivateDelegate = null;
            m_GridRowDeactivateDelegate = null;
            m_DragOverExDelegate = null;
            m_DragDropExDelegate = null;
            m_GridColumnTitleClickDelegate = null;
            m_GridRowTitleClickDelegate = null;
            m_GridCornerTitleClickDelegate = null;
            m_MouseDownDelegate = null;
            m_MouseMoveDelegate = null;
            m_MouseUpDelegate = null;
            m_KeyDownDelegate = null;
            m_KeyPressDelegate = null;
            m_KeyUpDelegate = null;
            m_PictureClickDelegate = null;
            m_PictureDblClickDelegate = null;
            m_ClickDelegate = null;
            m_DblClickDelegate = null;
            m_HScrollDelegate = null;
            m_VScrollDelegate = null;
            m_AfterEditingDelegate = null;
            m_EditingKeyDownDelegate = null;
            m_EditingKeyPressDelegate = null;
            m_EditingKeyUpDelegate = null;
            m_CollapseDelegate = null;
            m_ExpandDelegate = null;
            m_MarkClickDelegate = null;
            m_MarkDblClickDelegate = null;
            m_PlusMinusClickDelegate = null;
            m_PlusMinusDblClickDelegate = null;
            m_RequestEditingDelegate = null;
            m_GridCellClickDelegate = null;
            m_ItemClickDelegate = null;
            m_ItemQueryDataDelegate = null;
            m_OLEDragDropDelegate = null;
            m_OLEDragOverDelegate = null;
            m_GridCellDblClickDelegate = null;
            m_ItemDblClickDelegate = null;
            m_BeginPageDelegate = null;
            m_EndPageDelegate = null;
        }
    }
}
