/*
 * Declares the managed delegate types that handlers must match to subscribe to the events of the
 * _DTList7Events COM source interface. Each delegate mirrors one event's parameter list, and its
 * MarshalAs attributes tell the interop layer how to convert COM interface pointers and VARIANTs.
 * Parameters passed by ref carry a handler's assignment back to the event raiser once the handler
 * returns. The types hold no state and depend on no call order.
 */
namespace TListProLibCtl
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComVisible(false) keeps this delegate out of any COM type library exported from the
    /// assembly. Cancel, vTextToEdit and vOptions are by reference, so values a handler assigns are
    /// copied back after the call, and UnmanagedType.Struct marshals each object parameter as a
    /// VARIANT.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DTList7Events_GridCellRequestEditingEventHandler(ref short Cancel, [MarshalAs(UnmanagedType.Struct)] ref object vTextToEdit, [MarshalAs(UnmanagedType.Interface)] TListGridCell objGridCell, [MarshalAs(UnmanagedType.Struct)] ref object vOptions);

    [ComVisible(false)]
    public delegate void _DTList7Events_GridColumnTitleClickEventHandler([MarshalAs(UnmanagedType.Interface)] TListGridCell objColTitleCell, [MarshalAs(UnmanagedType.Interface)] TListColDef objGridCol, short Button);

    [ComVisible(false)]
    public delegate void _DTList7Events_GridCornerTitleClickEventHandler([MarshalAs(UnmanagedType.Interface)] TListGridCell objCornerTitleCell, short Button);

    [ComVisible(false)]
    public delegate void _DTList7Events_GridRowActivateEventHandler([MarshalAs(UnmanagedType.Interface)] TListRowDef objGridRow, int lReserved);

    [ComVisible(false)]
    public delegate void _DTList7Events_GridRowDeactivateEventHandler([MarshalAs(UnmanagedType.Interface)] TListRowDef objGridRow, int lReserved);

    [ComVisible(false)]
    public delegate void _DTList7Events_GridRowTitleClickEventHandler([MarshalAs(UnmanagedType.Interface)] TListGridCell objRowTitleCell, [MarshalAs(UnmanagedType.Interface)] TListRowDef objGridRow, short Button);

    /// <summary>
    /// Only CancelDefault is by reference, so it is the one value a handler can hand back.
    /// ScrollCode and Pos arrive by value. VScroll uses the same signature.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DTList7Events_HScrollEventHandler(ref short CancelDefault, short ScrollCode, int Pos);

    [ComVisible(false)]
    public delegate void _DTList7Events_ItemActivateEventHandler(int lItemIndex, int lReserved);

    [ComVisible(false)]
    public delegate void _DTList7Events_ItemClickEventHandler(int ItemIndex, short Button);

    [ComVisible(false)]
    public delegate void _DTList7Events_ItemDblClickEventHandler(int ItemIndex, short Button);

    [ComVisible(false)]
    public delegate void _DTList7Events_ItemDeactivateEventHandler(int lItemIndex, int lReserved);

    [ComVisible(false)]
    public delegate void _DTList7Events_ItemEditingChangeEventHandler(int lItemIndex, [MarshalAs(UnmanagedType.Interface)] TListEditingChangeInfo objChangeInfo);

    [ComVisible(false)]
    public delegate void _DTList7Events_ItemQueryDataEventHandler(int ItemIndex, int SiblingIndex);

    /// <summary>
    /// KeyCode is by reference and Shift is by value. KeyUp shares this signature, while KeyPress
    /// receives only a by-reference KeyAscii.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DTList7Events_KeyDownEventHandler(ref short KeyCode, short Shift);

    [ComVisible(false)]
    public delegate void _DTList7Events_KeyPressEventHandler(ref short KeyAscii);

    [ComVisible(false)]
    public delegate void _DTList7Events_KeyUpEventHandler(ref short KeyCode, short Shift);

    [ComVisible(false)]
    public delegate void _DTList7Events_MarkClickEventHandler(int ItemIndex);

    [ComVisible(false)]
    public delegate void _DTList7Events_MarkDblClickEventHandler(int ItemIndex);

    /// <summary>
    /// ComAliasName records that X and Y carry the stdole pixel coordinate aliases in the type
    /// library. In managed code they are plain int values. MouseMove and MouseUp share this shape,
    /// and MouseWheel adds a leading Direction.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DTList7Events_MouseDownEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);

    [ComVisible(false)]
    public delegate void _DTList7Events_MouseMoveEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);

    [ComVisible(false)]
    public delegate void _DTList7Events_MouseUpEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);

    [ComVisible(false)]
    public delegate void _DTList7Events_MouseWheelEventHandler(short Direction, short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);

    [ComVisible(false)]
    public delegate void _DTList7Events_OLECompleteDragEventHandler(ref int Effect);

    /// <summary>
    /// The OLE drag events take X and Y as double, unlike the int pixel coordinates of the mouse
    /// events. Effect is by reference, so a handler's assignment reaches the raiser, and data
    /// arrives as an interface pointer.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DTList7Events_OLEDragDropEventHandler([MarshalAs(UnmanagedType.Interface)] TListDataObject data, ref int Effect, short Button, short Shift, double X, double Y);

    /// <summary>
    /// This has the same parameters as OLEDragDrop plus a trailing State.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DTList7Events_OLEDragOverEventHandler([MarshalAs(UnmanagedType.Interface)] TListDataObject data, ref int Effect, short Button, short Shift, double X, double Y, short State);

    [ComVisible(false)]
    public delegate void _DTList7Events_OLEGiveFeedbackEventHandler(ref int Effect, ref bool DefaultCursors);

    [ComVisible(false)]
    public delegate void _DTList7Events_OLESetDataEventHandler([MarshalAs(UnmanagedType.Interface)] TListDataObject data, ref short DataFormat);

    [ComVisible(false)]
    public delegate void _DTList7Events_OLEStartDragEventHandler([MarshalAs(UnmanagedType.Interface)] TListDataObject data, ref int AllowedEffects);

    /// <summary>
    /// Click and double-click on the picture carry no arguments, so a handler learns only that the
    /// event fired.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DTList7Events_PictureClickEventHandler();

    [ComVisible(false)]
    public delegate void _DTList7Events_PictureDblClickEventHandler();

    [ComVisible(false)]
    public delegate void _DTList7Events_PlusMinusClickEventHandler(int ItemIndex);

    [ComVisible(false)]
    public delegate void _DTList7Events_PlusMinusDblClickEventHandler(int ItemIndex);

    /// <summary>
    /// PrinterObject is a VARIANT passed by value, so reassigning it inside a handler is not
    /// returned to the raiser. objCurrPage is marshaled as an interface pointer.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DTList7Events_PreparePageEventHandler([MarshalAs(UnmanagedType.Struct)] object PrinterObject, [MarshalAs(UnmanagedType.Interface)] TListPage objCurrPage);

    /// <summary>
    /// Options here is a by-reference ERequestEditingOptions value. In GridCellRequestEditing the
    /// options instead travel as a by-reference VARIANT.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DTList7Events_RequestEditingEventHandler(ref short Cancel, int ItemIndex, [MarshalAs(UnmanagedType.Struct)] ref object TextToEdit, ref ERequestEditingOptions Options);

    [ComVisible(false)]
    public delegate void _DTList7Events_TitlesResizeEventHandler([MarshalAs(UnmanagedType.Interface)] TListGrid objGrid, short RowOrColumnFlag, int lRowOrColumnIndex, int lSize);

    [ComVisible(false)]
    public delegate void _DTList7Events_VScrollEventHandler(ref short CancelDefault, short ScrollCode, int Pos);
}
