/*
 * Declares managed delegate types whose parameter lists copy, argument for argument, those of the
 * same-named methods of _DTList7Events, for a subset of its events. A handler for one of these
 * events can therefore be a single method matching one delegate instead of a class implementing
 * the whole interface. Each delegate keeps the interop attributes of its source method, so a
 * VARIANT still arrives as object, a control object still arrives as an interface pointer, and ref
 * parameters still let a handler pass a value back to whoever raises the event.
 */
namespace TListProLibCtl
{
    /// <summary>
    /// ComVisible(false), as on every delegate here, keeps the type out of what COM sees, and
    /// Serializable marks it serializable. Parameterless, matching the Click event.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_ClickEventHandler();
    
    /// <summary>
    /// Matches the argument-free DblClick event.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_DblClickEventHandler();
    
    /// <summary>
    /// The ref on vConvertedText must stay; without it a handler could no longer replace the
    /// converted value that the event expects back.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_AfterEditingEventHandler(int ItemIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vEditedText, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object vConvertedText, short CancelledBy);
    
    /// <summary>
    /// Keeps both KeyCode and Shift by reference, exactly as in EditingKeyDown.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_EditingKeyDownEventHandler(int ItemIndex, ref short KeyCode, ref short Shift);
    
    /// <summary>
    /// Index plus by-reference KeyAscii, matching EditingKeyPress.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_EditingKeyPressEventHandler(int ItemIndex, ref short KeyAscii);
    
    /// <summary>
    /// Matches EditingKeyUp, with both key values passed by reference.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_EditingKeyUpEventHandler(int ItemIndex, ref short KeyCode, ref short Shift);
    
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_CollapseEventHandler(int ItemIndex);
    
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_ExpandEventHandler(int ItemIndex);
    
    /// <summary>
    /// Uses fully qualified TListProLibCtl type names, whereas the interface names them
    /// unqualified; both resolve to the same types.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_GridCellClickEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListProLibCtl.TListGridCell objGridCell, short Button);
    
    /// <summary>
    /// The parameter is named GridCell as in GridCellDblClick; only the types and ref-ness have to
    /// match.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_GridCellDblClickEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListProLibCtl.TListGridCell GridCell, short Button);
    
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_GridCellActivateEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListProLibCtl.TListGridCell objGridCell, int lReserved);
    
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_GridCellDeactivateEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListProLibCtl.TListGridCell objGridCell, int lReserved);
    
    /// <summary>
    /// Only vConvertedText is by reference, as in GridCellAfterEditing, with the cell third.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_GridCellAfterEditingEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vEditedText, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object vConvertedText, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListProLibCtl.TListGridCell objGridCell, short CancelledBy);
    
    /// <summary>
    /// Shift is by value here, unlike the EditingKeyDown delegate, so the two cannot share a
    /// handler method.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_GridCellEditingKeyDownEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListProLibCtl.TListGridCell objGridCell, ref short KeyCode, short Shift);
    
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_GridCellEditingKeyPressEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListProLibCtl.TListGridCell objGridCell, ref short KeyAscii);
    
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_GridCellEditingKeyUpEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListProLibCtl.TListGridCell objGridCell, ref short KeyCode, short Shift);
    
    /// <summary>
    /// Carries the index, the cell and the change-info interface, none of them by reference.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_GridCellEditingChangeEventHandler(int lItemIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListProLibCtl.TListGridCell objGridCell, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListProLibCtl.TListEditingChangeInfo objChangeInfo);
    
    /// <summary>
    /// Both arguments are ref, so a handler's new SourceItem and Cancel values reach the raiser.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_AutoDragRequestEventHandler(ref int SourceItem, ref short Cancel);
    
    /// <summary>
    /// Operation and Cancel are ref; the control and both item indices are input only.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_AutoDragCompleteEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListProLibCtl.TList SourceControl, int lSourceItem, int lTargetItem, ref short Operation, ref short Cancel);
    
    /// <summary>
    /// A VARIANT printer object and a page interface, both by value; the EndPage delegate has the
    /// same shape.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_BeginPageEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object PrinterObject, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListProLibCtl.TListPage objCurrPage);
    
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_EndPageEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object PrinterObject, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListProLibCtl.TListPage objCurrPage);
    
    /// <summary>
    /// Source control and double coordinates, all by value.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_DragDropExEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListProLibCtl.TList SourceControl, double X, double Y);
    
    /// <summary>
    /// As DragDropEx plus the State short.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Serializable()]
    public delegate void _DTList7Events_DragOverExEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListProLibCtl.TList SourceControl, double X, double Y, short State);
}
