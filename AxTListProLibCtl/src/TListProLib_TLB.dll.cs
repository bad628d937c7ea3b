/*
 * Declares the handler signatures for the _DTList7Events event set, one delegate per event, for
 * use with a control hosted through the Windows Forms AxHost class, which the using alias brings
 * in under a short name. Each delegate has the usual .NET event shape: an object sender followed
 * by one argument object whose type name repeats the delegate's name. A handler therefore reads
 * event data from that argument object, and because every return type is void, anything a handler
 * reports back must also go through it. The delegates hold no state and require no call order.
 */
using AxHost = System.Windows.Forms.AxHost;

namespace AxTListProLibCtl
{
	//------------------------------------------------------------------------------
	// Event delegates
	//------------------------------------------------------------------------------
	public delegate void _DTList7Events_MarkClickEventHandler(object sender, _DTList7Events_MarkClickEvent e);

	/// <summary>
	/// Click and double-click on marks take distinct argument types, so each needs its own handler
	/// signature.
	/// </summary>
	public delegate void _DTList7Events_MarkDblClickEventHandler(object sender, _DTList7Events_MarkDblClickEvent e);

	/// <summary>
	/// When several handlers are attached to a multicast delegate, they run in subscription order
	/// on the same argument object, so a later handler sees values that an earlier one wrote into
	/// it.
	/// </summary>
	public delegate void _DTList7Events_ItemQueryDataEventHandler(object sender, _DTList7Events_ItemQueryDataEvent e);

	public delegate void _DTList7Events_ItemClickEventHandler(object sender, _DTList7Events_ItemClickEvent e);

	public delegate void _DTList7Events_ItemActivateEventHandler(object sender, _DTList7Events_ItemActivateEvent e);

	public delegate void _DTList7Events_ItemDeactivateEventHandler(object sender, _DTList7Events_ItemDeactivateEvent e);

	public delegate void _DTList7Events_ItemDblClickEventHandler(object sender, _DTList7Events_ItemDblClickEvent e);

	/// <summary>
	/// The item editing delegates, ItemEditingChange, RequestEditing, AfterEditing and the three
	/// EditingKey ones, are separate from the control-level key delegates further down, so a key
	/// handler cannot be attached to an editing event.
	/// </summary>
	public delegate void _DTList7Events_ItemEditingChangeEventHandler(object sender, _DTList7Events_ItemEditingChangeEvent e);

	public delegate void _DTList7Events_RequestEditingEventHandler(object sender, _DTList7Events_RequestEditingEvent e);

	public delegate void _DTList7Events_AfterEditingEventHandler(object sender, _DTList7Events_AfterEditingEvent e);

	public delegate void _DTList7Events_EditingKeyDownEventHandler(object sender, _DTList7Events_EditingKeyDownEvent e);

	public delegate void _DTList7Events_EditingKeyUpEventHandler(object sender, _DTList7Events_EditingKeyUpEvent e);

	public delegate void _DTList7Events_EditingKeyPressEventHandler(object sender, _DTList7Events_EditingKeyPressEvent e);

	/// <summary>
	/// The three page delegates differ only in their argument types.
	/// </summary>
	public delegate void _DTList7Events_BeginPageEventHandler(object sender, _DTList7Events_BeginPageEvent e);

	public delegate void _DTList7Events_EndPageEventHandler(object sender, _DTList7Events_EndPageEvent e);

	public delegate void _DTList7Events_PreparePageEventHandler(object sender, _DTList7Events_PreparePageEvent e);

	/// <summary>
	/// Expand and Collapse form a pair with separate argument types, so one method cannot be bound
	/// to both unless its parameter type accepts both argument types.
	/// </summary>
	public delegate void _DTList7Events_ExpandEventHandler(object sender, _DTList7Events_ExpandEvent e);

	public delegate void _DTList7Events_CollapseEventHandler(object sender, _DTList7Events_CollapseEvent e);

	/// <summary>
	/// The six OLE delegates cover start, drag over, drop, set data, feedback and completion, each
	/// with its own argument type.
	/// </summary>
	public delegate void _DTList7Events_OLEStartDragEventHandler(object sender, _DTList7Events_OLEStartDragEvent e);

	public delegate void _DTList7Events_OLEDragDropEventHandler(object sender, _DTList7Events_OLEDragDropEvent e);

	public delegate void _DTList7Events_OLEDragOverEventHandler(object sender, _DTList7Events_OLEDragOverEvent e);

	public delegate void _DTList7Events_OLESetDataEventHandler(object sender, _DTList7Events_OLESetDataEvent e);

	public delegate void _DTList7Events_OLEGiveFeedbackEventHandler(object sender, _DTList7Events_OLEGiveFeedbackEvent e);

	public delegate void _DTList7Events_OLECompleteDragEventHandler(object sender, _DTList7Events_OLECompleteDragEvent e);

	/// <summary>
	/// These key and mouse delegates are not interchangeable with the Windows Forms KeyEventHandler
	/// or MouseEventHandler; C# delegate types never convert to one another, even when their
	/// signatures match.
	/// </summary>
	public delegate void _DTList7Events_KeyDownEventHandler(object sender, _DTList7Events_KeyDownEvent e);

	public delegate void _DTList7Events_KeyUpEventHandler(object sender, _DTList7Events_KeyUpEvent e);

	public delegate void _DTList7Events_KeyPressEventHandler(object sender, _DTList7Events_KeyPressEvent e);

	public delegate void _DTList7Events_MouseDownEventHandler(object sender, _DTList7Events_MouseDownEvent e);

	public delegate void _DTList7Events_MouseUpEventHandler(object sender, _DTList7Events_MouseUpEvent e);

	public delegate void _DTList7Events_MouseMoveEventHandler(object sender, _DTList7Events_MouseMoveEvent e);

	/// <summary>
	/// The GridCell delegates repeat the item click, activate and editing set at cell level, each
	/// with its own argument type.
	/// </summary>
	public delegate void _DTList7Events_GridCellClickEventHandler(object sender, _DTList7Events_GridCellClickEvent e);

	public delegate void _DTList7Events_GridCellDblClickEventHandler(object sender, _DTList7Events_GridCellDblClickEvent e);

	public delegate void _DTList7Events_GridCellActivateEventHandler(object sender, _DTList7Events_GridCellActivateEvent e);

	public delegate void _DTList7Events_GridCellDeactivateEventHandler(object sender, _DTList7Events_GridCellDeactivateEvent e);

	public delegate void _DTList7Events_GridCellEditingChangeEventHandler(object sender, _DTList7Events_GridCellEditingChangeEvent e);

	public delegate void _DTList7Events_GridCellRequestEditingEventHandler(object sender, _DTList7Events_GridCellRequestEditingEvent e);

	public delegate void _DTList7Events_GridCellAfterEditingEventHandler(object sender, _DTList7Events_GridCellAfterEditingEvent e);

	public delegate void _DTList7Events_GridCellEditingKeyDownEventHandler(object sender, _DTList7Events_GridCellEditingKeyDownEvent e);

	public delegate void _DTList7Events_GridCellEditingKeyUpEventHandler(object sender, _DTList7Events_GridCellEditingKeyUpEvent e);

	public delegate void _DTList7Events_GridCellEditingKeyPressEventHandler(object sender, _DTList7Events_GridCellEditingKeyPressEvent e);

	/// <summary>
	/// Vertical and horizontal scrolling have separate delegates.
	/// </summary>
	public delegate void _DTList7Events_VScrollEventHandler(object sender, _DTList7Events_VScrollEvent e);

	public delegate void _DTList7Events_HScrollEventHandler(object sender, _DTList7Events_HScrollEvent e);

	/// <summary>
	/// DragDropEx and DragOverEx are declared apart from the OLE drag delegates above and take
	/// different argument types.
	/// </summary>
	public delegate void _DTList7Events_DragDropExEventHandler(object sender, _DTList7Events_DragDropExEvent e);

	public delegate void _DTList7Events_DragOverExEventHandler(object sender, _DTList7Events_DragOverExEvent e);

	public delegate void _DTList7Events_MouseWheelEventHandler(object sender, _DTList7Events_MouseWheelEvent e);

	/// <summary>
	/// AutoDragRequest and AutoDragComplete form a request and completion pair.
	/// </summary>
	public delegate void _DTList7Events_AutoDragRequestEventHandler(object sender, _DTList7Events_AutoDragRequestEvent e);

	public delegate void _DTList7Events_AutoDragCompleteEventHandler(object sender, _DTList7Events_AutoDragCompleteEvent e);

	/// <summary>
	/// Clicks on the plus/minus element get their own delegates, separate from ItemClick and
	/// ItemDblClick.
	/// </summary>
	public delegate void _DTList7Events_PlusMinusClickEventHandler(object sender, _DTList7Events_PlusMinusClickEvent e);

	public delegate void _DTList7Events_PlusMinusDblClickEventHandler(object sender, _DTList7Events_PlusMinusDblClickEvent e);

	/// <summary>
	/// Column, row and corner title clicks each have a distinct delegate.
	/// </summary>
	public delegate void _DTList7Events_GridColumnTitleClickEventHandler(object sender, _DTList7Events_GridColumnTitleClickEvent e);

	public delegate void _DTList7Events_GridRowTitleClickEventHandler(object sender, _DTList7Events_GridRowTitleClickEvent e);

	public delegate void _DTList7Events_GridCornerTitleClickEventHandler(object sender, _DTList7Events_GridCornerTitleClickEvent e);

	public delegate void _DTList7Events_TitlesResizeEventHandler(object sender, _DTList7Events_TitlesResizeEvent e);

	/// <summary>
	/// Row activation and deactivation have their own delegates, separate from the GridCell
	/// activate pair.
	/// </summary>
	public delegate void _DTList7Events_GridRowActivateEventHandler(object sender, _DTList7Events_GridRowActivateEvent e);

	public delegate void _DTList7Events_GridRowDeactivateEventHandler(object sender, _DTList7Events_GridRowDeactivateEvent e);
}
