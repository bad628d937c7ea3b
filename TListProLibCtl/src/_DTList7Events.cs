/*
 * Declares, for managed code, the dispatch-only event interface that the list control fires into.
 * Each method stands for one event and is identified to the control by its DispId, not by its name
 * or position. A managed sink implements the interface, and the control calls it through
 * IDispatch. Plain numbers arrive by value, VARIANTs arrive as object, and control objects such as
 * grid cells, pages and data objects arrive as interface pointers. A ref parameter is passed by
 * reference, so whatever the sink writes to it, such as a cancel flag, key code or drop effect, is
 * what the caller reads back once the call returns.
 */
namespace TListProLibCtl
{
    /// <summary>
    /// ComImport with this Guid binds the interface to an existing COM interface id rather than
    /// defining a new one, so changing the Guid detaches it from the id the control fires on.
    /// InterfaceIsIDispatch and FDispatchable mean calls arrive through IDispatch::Invoke, which
    /// routes by DispId. For example, an Invoke carrying DispId 3 lands on Click wherever Click
    /// sits in the list. Reordering members is therefore harmless, but changing a DispId sends that
    /// event to the wrong method or to none.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.Guid("A3FC1702-924C-11D5-8FE5-0004ACD846EA")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _DTList7Events
    {
        /// <summary>
        /// The negative DispIds here and on the next five events are the standard OLE stock-event
        /// ids for mouse down, move and up and for key down, press and up, which is why they sit
        /// outside the control's own positive numbering from 1. PreserveSig, as on every member,
        /// stops the runtime from turning a failure HRESULT into an exception, and InternalCall
        /// leaves the body to the runtime. X and Y carry the stdole pixel aliases.
        /// </summary>
        [System.Runtime.InteropServices.DispId(-605)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MouseDown(short Button, short Shift, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
        
        /// <summary>
        /// Same signature as MouseDown: Button and Shift are 16-bit values and X and Y are pixel
        /// ints, all passed by value, so the sink cannot change them for the caller.
        /// </summary>
        [System.Runtime.InteropServices.DispId(-606)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MouseMove(short Button, short Shift, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
        
        /// <summary>
        /// Same argument layout as MouseDown and MouseMove, differing only in the stock DispId that
        /// selects it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(-607)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MouseUp(short Button, short Shift, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
        
        /// <summary>
        /// KeyCode is passed by reference, so a value the sink stores replaces the one the caller
        /// holds after the call. Shift is passed by value, and any change to it stays inside the
        /// sink.
        /// </summary>
        [System.Runtime.InteropServices.DispId(-602)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void KeyDown(ref short KeyCode, short Shift);
        
        /// <summary>
        /// The single argument, KeyAscii, is by reference, so the sink can rewrite the character
        /// value that the caller reads back.
        /// </summary>
        [System.Runtime.InteropServices.DispId(-603)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void KeyPress(ref short KeyAscii);
        
        /// <summary>
        /// Mirrors KeyDown: only KeyCode flows back, while Shift is input only.
        /// </summary>
        [System.Runtime.InteropServices.DispId(-604)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void KeyUp(ref short KeyCode, short Shift);
        
        /// <summary>
        /// Carries no arguments at all, so the sink gets neither an item index nor a position from
        /// this call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PictureClick();
        
        /// <summary>
        /// Argument-free like PictureClick and separated from it only by DispId 2.
        /// </summary>
        [System.Runtime.InteropServices.DispId(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PictureDblClick();
        
        /// <summary>
        /// Argument-free, and DispId 3 is the first control-specific id outside the stock block to
        /// carry a general click.
        /// </summary>
        [System.Runtime.InteropServices.DispId(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Click();
        
        /// <summary>
        /// Argument-free counterpart of Click on DispId 4.
        /// </summary>
        [System.Runtime.InteropServices.DispId(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void DblClick();
        
        /// <summary>
        /// CancelDefault is the only by-reference argument, so it is the sink's one channel back to
        /// the caller. ScrollCode (a short) and Pos (an int) are read-only inputs.
        /// </summary>
        [System.Runtime.InteropServices.DispId(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void HScroll(ref short CancelDefault, short ScrollCode, int Pos);
        
        /// <summary>
        /// Identical layout to HScroll, so one handler body can serve both if it does not need to
        /// tell them apart.
        /// </summary>
        [System.Runtime.InteropServices.DispId(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void VScroll(ref short CancelDefault, short ScrollCode, int Pos);
        
        /// <summary>
        /// vEditedText arrives as a VARIANT by value, while vConvertedText is a VARIANT by
        /// reference. The sink can read the edited value and replace the converted one, which the
        /// caller then reads back. ItemIndex and CancelledBy are input only.
        /// </summary>
        [System.Runtime.InteropServices.DispId(7)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AfterEditing(int ItemIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vEditedText, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object vConvertedText, short CancelledBy);
        
        /// <summary>
        /// Unlike the stock KeyDown, both KeyCode and Shift are by reference here, so a sink may
        /// rewrite the modifier state as well as the key.
        /// </summary>
        [System.Runtime.InteropServices.DispId(8)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void EditingKeyDown(int ItemIndex, ref short KeyCode, ref short Shift);
        
        /// <summary>
        /// Pairs the item index with a by-reference KeyAscii that the sink may replace.
        /// </summary>
        [System.Runtime.InteropServices.DispId(9)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void EditingKeyPress(int ItemIndex, ref short KeyAscii);
        
        /// <summary>
        /// Same shape as EditingKeyDown, with both key and shift values flowing back.
        /// </summary>
        [System.Runtime.InteropServices.DispId(10)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void EditingKeyUp(int ItemIndex, ref short KeyCode, ref short Shift);
        
        /// <summary>
        /// Receives only the item index as an int, by value.
        /// </summary>
        [System.Runtime.InteropServices.DispId(11)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Collapse(int ItemIndex);
        
        /// <summary>
        /// Same single-index signature as Collapse.
        /// </summary>
        [System.Runtime.InteropServices.DispId(12)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Expand(int ItemIndex);
        
        /// <summary>
        /// Item-level click that carries just the index, with no button or shift state, unlike
        /// ItemClick.
        /// </summary>
        [System.Runtime.InteropServices.DispId(13)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MarkClick(int ItemIndex);
        
        /// <summary>
        /// Single index argument, like MarkClick.
        /// </summary>
        [System.Runtime.InteropServices.DispId(14)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MarkDblClick(int ItemIndex);
        
        /// <summary>
        /// Single index argument, with no mouse details.
        /// </summary>
        [System.Runtime.InteropServices.DispId(15)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PlusMinusClick(int ItemIndex);
        
        /// <summary>
        /// Single index argument, matching PlusMinusClick.
        /// </summary>
        [System.Runtime.InteropServices.DispId(16)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PlusMinusDblClick(int ItemIndex);
        
        /// <summary>
        /// Cancel, TextToEdit and Options are all by reference. Before editing starts, the sink can
        /// set Cancel, replace the VARIANT text or change the ERequestEditingOptions value, and the
        /// caller reads each one back. ItemIndex is the only input-only argument.
        /// </summary>
        [System.Runtime.InteropServices.DispId(17)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RequestEditing(ref short Cancel, int ItemIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object TextToEdit, ref ERequestEditingOptions Options);
        
        /// <summary>
        /// The cell arrives as a TListGridCell interface pointer rather than as row and column
        /// numbers, with the mouse button as a short.
        /// </summary>
        [System.Runtime.InteropServices.DispId(18)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GridCellClick([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListGridCell objGridCell, short Button);
        
        /// <summary>
        /// Adds the mouse button to the item index, unlike the index-only MarkClick family.
        /// </summary>
        [System.Runtime.InteropServices.DispId(19)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ItemClick(int ItemIndex, short Button);
        
        /// <summary>
        /// Carries an item index and a sibling index; neither is by reference, so nothing returns
        /// through the arguments.
        /// </summary>
        [System.Runtime.InteropServices.DispId(20)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ItemQueryData(int ItemIndex, int SiblingIndex);
        
        /// <summary>
        /// Effect is by reference, so the sink's chosen effect flows back. X and Y are doubles with
        /// no pixel alias, so nothing here ties them to the pixel ints of the mouse events.
        /// </summary>
        [System.Runtime.InteropServices.DispId(21)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OLEDragDrop([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListDataObject data, ref int Effect, short Button, short Shift, double X, double Y);
        
        /// <summary>
        /// Same arguments as OLEDragDrop plus a State short, which is input only.
        /// </summary>
        [System.Runtime.InteropServices.DispId(22)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OLEDragOver([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListDataObject data, ref int Effect, short Button, short Shift, double X, double Y, short State);
        
        /// <summary>
        /// Same shape as GridCellClick; only the parameter name differs, and dispatch by DispId
        /// does not depend on it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(23)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GridCellDblClick([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListGridCell GridCell, short Button);
        
        /// <summary>
        /// Same index-plus-button layout as ItemClick.
        /// </summary>
        [System.Runtime.InteropServices.DispId(24)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ItemDblClick(int ItemIndex, short Button);
        
        /// <summary>
        /// PrinterObject is a VARIANT by value and objCurrPage an interface pointer. Neither is by
        /// reference, so the sink can act on the objects but cannot swap them for the caller.
        /// </summary>
        [System.Runtime.InteropServices.DispId(25)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void BeginPage([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object PrinterObject, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListPage objCurrPage);
        
        /// <summary>
        /// Same two-argument signature as BeginPage.
        /// </summary>
        [System.Runtime.InteropServices.DispId(26)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void EndPage([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object PrinterObject, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListPage objCurrPage);
        
        /// <summary>
        /// Same two-argument signature as BeginPage and EndPage.
        /// </summary>
        [System.Runtime.InteropServices.DispId(27)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PreparePage([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object PrinterObject, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListPage objCurrPage);
        
        /// <summary>
        /// Both arguments are by reference: the sink can change SourceItem and set Cancel, and the
        /// caller reads both back.
        /// </summary>
        [System.Runtime.InteropServices.DispId(28)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AutoDragRequest(ref int SourceItem, ref short Cancel);
        
        /// <summary>
        /// The source control arrives as a TList interface pointer together with the source and
        /// target item indices, which are input only. Operation and Cancel are by reference and
        /// flow back.
        /// </summary>
        [System.Runtime.InteropServices.DispId(29)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AutoDragComplete([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TList SourceControl, int lSourceItem, int lTargetItem, ref short Operation, ref short Cancel);
        
        /// <summary>
        /// All four arguments are input only, so the sink cannot alter the reported size through
        /// this call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(30)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void TitlesResize([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListGrid objGrid, short RowOrColumnFlag, int lRowOrColumnIndex, int lSize);
        
        /// <summary>
        /// Adds a Direction short ahead of the same button, shift and pixel arguments as MouseDown,
        /// but on a control-specific DispId rather than a stock one.
        /// </summary>
        [System.Runtime.InteropServices.DispId(31)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MouseWheel(short Direction, short Button, short Shift, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
        
        /// <summary>
        /// Unlike RequestEditing, the options travel as a by-reference VARIANT instead of an
        /// ERequestEditingOptions, and the target is a cell interface instead of an item index.
        /// Cancel, vTextToEdit and vOptions all flow back.
        /// </summary>
        [System.Runtime.InteropServices.DispId(32)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GridCellRequestEditing(ref short Cancel, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object vTextToEdit, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListGridCell objGridCell, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object vOptions);
        
        /// <summary>
        /// Mirrors AfterEditing with the item index replaced by the cell, which moves to third
        /// place. Only vConvertedText is by reference.
        /// </summary>
        [System.Runtime.InteropServices.DispId(33)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GridCellAfterEditing([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vEditedText, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object vConvertedText, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListGridCell objGridCell, short CancelledBy);
        
        /// <summary>
        /// Shift is by value here, while EditingKeyDown passes it by reference, so a handler
        /// written for one signature does not fit the other.
        /// </summary>
        [System.Runtime.InteropServices.DispId(34)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GridCellEditingKeyDown([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListGridCell objGridCell, ref short KeyCode, short Shift);
        
        /// <summary>
        /// Cell plus a by-reference KeyAscii, the grid counterpart of EditingKeyPress.
        /// </summary>
        [System.Runtime.InteropServices.DispId(35)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GridCellEditingKeyPress([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListGridCell objGridCell, ref short KeyAscii);
        
        /// <summary>
        /// Same shape as GridCellEditingKeyDown: only KeyCode flows back.
        /// </summary>
        [System.Runtime.InteropServices.DispId(36)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GridCellEditingKeyUp([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListGridCell objGridCell, ref short KeyCode, short Shift);
        
        /// <summary>
        /// Carries the item index, the cell and a TListEditingChangeInfo interface. No argument is
        /// by reference, so the sink cannot hand a value back through them.
        /// </summary>
        [System.Runtime.InteropServices.DispId(37)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GridCellEditingChange(int lItemIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListGridCell objGridCell, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListEditingChangeInfo objChangeInfo);
        
        /// <summary>
        /// The item-level form of GridCellEditingChange, without the cell argument.
        /// </summary>
        [System.Runtime.InteropServices.DispId(38)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ItemEditingChange(int lItemIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListEditingChangeInfo objChangeInfo);
        
        /// <summary>
        /// AllowedEffects is by reference, so a value the sink stores replaces the one the caller
        /// reads after the call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(39)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OLEStartDrag([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListDataObject data, ref int AllowedEffects);
        
        /// <summary>
        /// Effect is the only argument and is by reference.
        /// </summary>
        [System.Runtime.InteropServices.DispId(40)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OLECompleteDrag(ref int Effect);
        
        /// <summary>
        /// DefaultCursors is a bool by reference. On a COM interface it marshals as VARIANT_BOOL by
        /// default, where true is -1 rather than 1.
        /// </summary>
        [System.Runtime.InteropServices.DispId(41)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OLEGiveFeedback(ref int Effect, ref bool DefaultCursors);
        
        /// <summary>
        /// DataFormat is a by-reference short alongside the data object interface.
        /// </summary>
        [System.Runtime.InteropServices.DispId(42)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OLESetData([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListDataObject data, ref short DataFormat);
        
        /// <summary>
        /// lReserved is passed by value next to the index.
        /// </summary>
        [System.Runtime.InteropServices.DispId(43)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ItemActivate(int lItemIndex, int lReserved);
        
        /// <summary>
        /// Same two ints as ItemActivate.
        /// </summary>
        [System.Runtime.InteropServices.DispId(44)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ItemDeactivate(int lItemIndex, int lReserved);
        
        /// <summary>
        /// The cell arrives as an interface together with an int passed by value.
        /// </summary>
        [System.Runtime.InteropServices.DispId(45)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GridCellActivate([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListGridCell objGridCell, int lReserved);
        
        /// <summary>
        /// Same signature as GridCellActivate.
        /// </summary>
        [System.Runtime.InteropServices.DispId(46)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GridCellDeactivate([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListGridCell objGridCell, int lReserved);
        
        /// <summary>
        /// The row arrives as a TListRowDef interface rather than as an index.
        /// </summary>
        [System.Runtime.InteropServices.DispId(47)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GridRowActivate([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListRowDef objGridRow, int lReserved);
        
        /// <summary>
        /// Same signature as GridRowActivate.
        /// </summary>
        [System.Runtime.InteropServices.DispId(48)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GridRowDeactivate([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListRowDef objGridRow, int lReserved);
        
        /// <summary>
        /// Passes the source as a TList interface with double coordinates and a State short, all
        /// input only.
        /// </summary>
        [System.Runtime.InteropServices.DispId(49)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void DragOverEx([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TList SourceControl, double X, double Y, short State);
        
        /// <summary>
        /// Same as DragOverEx without State.
        /// </summary>
        [System.Runtime.InteropServices.DispId(50)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void DragDropEx([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TList SourceControl, double X, double Y);
        
        /// <summary>
        /// Delivers both the title cell and the TListColDef of its column, plus the button.
        /// </summary>
        [System.Runtime.InteropServices.DispId(51)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GridColumnTitleClick([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListGridCell objColTitleCell, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListColDef objGridCol, short Button);
        
        /// <summary>
        /// Row-title counterpart of GridColumnTitleClick, giving a TListRowDef instead of a column
        /// definition.
        /// </summary>
        [System.Runtime.InteropServices.DispId(52)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GridRowTitleClick([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListGridCell objRowTitleCell, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListRowDef objGridRow, short Button);
        
        /// <summary>
        /// Gives only the corner cell and button, since the corner belongs to neither a row nor a
        /// column definition.
        /// </summary>
        [System.Runtime.InteropServices.DispId(53)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GridCornerTitleClick([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TListGridCell objCornerTitleCell, short Button);
    }
}
