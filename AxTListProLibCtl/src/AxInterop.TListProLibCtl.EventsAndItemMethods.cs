#pragma warning disable 1591

namespace AxTListProLibCtl
{
    using System;
    using System.Windows.Forms;
    
    
    public partial class AxTList : AxHostStandIn.AxHostBase
    {
        /// <summary>
        /// The control's events appear as ordinary .NET events with the control's own
        /// `_DTList7Events` delegate types. Only declarations appear here; none of the methods
        /// below raise any of them.
        /// </summary>
        public event AxTListProLibCtl._DTList7Events_OLEStartDragEventHandler OLEStartDrag;
        
        public event AxTListProLibCtl._DTList7Events_OLECompleteDragEventHandler OLECompleteDrag;
        
        public event AxTListProLibCtl._DTList7Events_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        
        public event AxTListProLibCtl._DTList7Events_OLESetDataEventHandler OLESetData;
        
        public event AxTListProLibCtl._DTList7Events_ItemActivateEventHandler ItemActivate;
        
        public event AxTListProLibCtl._DTList7Events_ItemDeactivateEventHandler ItemDeactivate;
        
        public event AxTListProLibCtl._DTList7Events_GridCellActivateEventHandler GridCellActivate;
        
        public event AxTListProLibCtl._DTList7Events_GridCellDeactivateEventHandler GridCellDeactivate;
        
        public event AxTListProLibCtl._DTList7Events_GridRowActivateEventHandler GridRowActivate;
        
        public event AxTListProLibCtl._DTList7Events_GridRowDeactivateEventHandler GridRowDeactivate;
        
        public event AxTListProLibCtl._DTList7Events_DragOverExEventHandler DragOverEx;
        
        public event AxTListProLibCtl._DTList7Events_DragDropExEventHandler DragDropEx;
        
        public event AxTListProLibCtl._DTList7Events_GridColumnTitleClickEventHandler GridColumnTitleClick;
        
        public event AxTListProLibCtl._DTList7Events_GridRowTitleClickEventHandler GridRowTitleClick;
        
        public event AxTListProLibCtl._DTList7Events_GridCornerTitleClickEventHandler GridCornerTitleClick;
        
        /// <summary>
        /// The `Event` suffix keeps these mouse and key names apart from plain names such as
        /// MouseDown or KeyDown. Their handlers use the control's delegate types rather than the
        /// Windows Forms ones.
        /// </summary>
        public event AxTListProLibCtl._DTList7Events_MouseDownEventHandler MouseDownEvent;
        
        public event AxTListProLibCtl._DTList7Events_MouseMoveEventHandler MouseMoveEvent;
        
        public event AxTListProLibCtl._DTList7Events_MouseUpEventHandler MouseUpEvent;
        
        public event AxTListProLibCtl._DTList7Events_KeyDownEventHandler KeyDownEvent;
        
        public event AxTListProLibCtl._DTList7Events_KeyPressEventHandler KeyPressEvent;
        
        public event AxTListProLibCtl._DTList7Events_KeyUpEventHandler KeyUpEvent;
        
        /// <summary>
        /// These four events use plain `System.EventHandler`, so handlers get only the sender and
        /// an EventArgs, with no position or item data.
        /// </summary>
        public event System.EventHandler PictureClick;
        
        public event System.EventHandler PictureDblClick;
        
        public event System.EventHandler ClickEvent;
        
        public event System.EventHandler DblClick;
        
        public event AxTListProLibCtl._DTList7Events_HScrollEventHandler HScroll;
        
        public event AxTListProLibCtl._DTList7Events_VScrollEventHandler VScroll;
        
        public event AxTListProLibCtl._DTList7Events_AfterEditingEventHandler AfterEditing;
        
        public event AxTListProLibCtl._DTList7Events_EditingKeyDownEventHandler EditingKeyDown;
        
        public event AxTListProLibCtl._DTList7Events_EditingKeyPressEventHandler EditingKeyPress;
        
        public event AxTListProLibCtl._DTList7Events_EditingKeyUpEventHandler EditingKeyUp;
        
        public event AxTListProLibCtl._DTList7Events_CollapseEventHandler Collapse;
        
        public event AxTListProLibCtl._DTList7Events_ExpandEventHandler ExpandEvent;
        
        public event AxTListProLibCtl._DTList7Events_MarkClickEventHandler MarkClick;
        
        public event AxTListProLibCtl._DTList7Events_MarkDblClickEventHandler MarkDblClick;
        
        public event AxTListProLibCtl._DTList7Events_PlusMinusClickEventHandler PlusMinusClick;
        
        public event AxTListProLibCtl._DTList7Events_PlusMinusDblClickEventHandler PlusMinusDblClick;
        
        public event AxTListProLibCtl._DTList7Events_RequestEditingEventHandler RequestEditing;
        
        public event AxTListProLibCtl._DTList7Events_GridCellClickEventHandler GridCellClick;

        public event AxTListProLibCtl._DTList7Events_ItemClickEventHandler ItemClick;

        public event AxTListProLibCtl._DTList7Events_ItemQueryDataEventHandler ItemQueryData;
        
        public event AxTListProLibCtl._DTList7Events_OLEDragDropEventHandler OLEDragDrop;
        
        public event AxTListProLibCtl._DTList7Events_OLEDragOverEventHandler OLEDragOver;
        
        public event AxTListProLibCtl._DTList7Events_GridCellDblClickEventHandler GridCellDblClick;
        
        public event AxTListProLibCtl._DTList7Events_ItemDblClickEventHandler ItemDblClick;
        
        public event AxTListProLibCtl._DTList7Events_BeginPageEventHandler BeginPage;
        
        public event AxTListProLibCtl._DTList7Events_EndPageEventHandler EndPage;
        
        /// <summary>
        /// Overload without `zoom`. It does not call `ocx` directly; it builds the full argument
        /// list and invokes the interface method by reflection, marking `zoom` as not supplied.
        /// </summary>
        public virtual void PrintOneStep(object varOutputDC, int leftMargin, int topMargin, int rightMargin, int bottomMargin, int startItem, int endItem, TListProLibCtl.EPrintOneStepOptions lOptions, string strHeader, string strFooter)
        {
            // This guard recurs in every method. It turns a call made while the control object is
            // absent into InvalidActiveXStateException, instead of a null dereference on `ocx`.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintOneStep", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Reflection matches arguments by position, not by name. The eleven entries must
            // therefore follow the interface parameter order exactly, with Missing.Value last in
            // the `zoom` slot. For example, margins 10, 20, 10, 20 land in slots two to five.
            object[] _parameters = new object[] {
                    varOutputDC,
                    leftMargin,
                    topMargin,
                    rightMargin,
                    bottomMargin,
                    startItem,
                    endItem,
                    lOptions,
                    strHeader,
                    strFooter,
                    System.Reflection.Missing.Value};
            // The method is looked up by name on the interface type at each call. Any exception
            // thrown by the control reaches the caller wrapped in TargetInvocationException,
            // unlike in the direct overload below.
            System.Type type = typeof(TListProLibCtl._DTList7);
            System.Reflection.MethodInfo methodInfo = type.GetMethod("PrintOneStep");
            methodInfo.Invoke(this.ocx, _parameters);
        }
        
        /// <summary>
        /// Full overload with an explicit `zoom`. It calls `ocx` directly, so the control's
        /// exceptions propagate without the reflection wrapper.
        /// </summary>
        public virtual void PrintOneStep(object varOutputDC, int leftMargin, int topMargin, int rightMargin, int bottomMargin, int startItem, int endItem, TListProLibCtl.EPrintOneStepOptions lOptions, string strHeader, string strFooter, object zoom)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintOneStep", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.PrintOneStep(varOutputDC, leftMargin, topMargin, rightMargin, bottomMargin, startItem, endItem, lOptions, strHeader, strFooter, zoom);
        }
        
        /// <summary>
        /// Returns whatever node object the control gives for `lEnumIndex`. No range check happens
        /// here.
        /// </summary>
        public virtual TListProLibCtl.TListNode Node(int lEnumIndex)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Node", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Node(lEnumIndex);
        }
        
        /// <summary>
        /// The three arguments go through unchanged, and the control's integer result comes back as
        /// is. Invalid `lIndex` or `lDestination` values are left for the control to handle.
        /// </summary>
        public virtual int MoveItem(int lIndex, int lDestination, TListProLibCtl.ENodeRelation relationship)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MoveItem", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.MoveItem(lIndex, lDestination, relationship);
        }
        
        /// <summary>
        /// Forwards the text and index without validation. An empty or null `itemText` is passed
        /// through untouched.
        /// </summary>
        public virtual void AddAfter(string itemText, int index)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddAfter", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AddAfter(itemText, index);
        }
        
        /// <summary>
        /// Indexed properties of the control appear as `get_`/`set_` method pairs, because C# has
        /// no syntax for named properties with an index. Each getter and its matching setter take
        /// the same `index`.
        /// </summary>
        public virtual string get_FullItemString(int index)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_FullItemString", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_FullItemString(index);
        }
        
        /// <summary>
        /// In each setter, `param0` carries the value being assigned, following the
        /// indexed-property setter layout.
        /// </summary>
        public virtual void set_FullItemString(int index, string param0)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_FullItemString", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_FullItemString(index, param0);
        }
        
        /// <summary>
        /// The key parameter is typed `object` and is forwarded untouched. The object returned by
        /// GetArrayPropertyID below fits this parameter's type.
        /// </summary>
        public virtual void SetArrayProperty(object varPropertyNameOrID, int lPropertyIndex, object varPropertyData)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetArrayProperty", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetArrayProperty(varPropertyNameOrID, lPropertyIndex, varPropertyData);
        }
        
        /// <summary>
        /// Returns the control's untyped result, so callers must cast it to the type they expect.
        /// </summary>
        public virtual object GetArrayProperty(object varPropertyNameOrID, int lPropertyIndex)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetArrayProperty", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetArrayProperty(varPropertyNameOrID, lPropertyIndex);
        }
        
        /// <summary>
        /// The string goes to the control as given. The result is an `object` whose contents depend
        /// entirely on the control.
        /// </summary>
        public virtual object GetArrayPropertyID(string propertyName)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetArrayPropertyID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetArrayPropertyID(propertyName);
        }
        
        /// <summary>
        /// The checkbox value is untyped in both directions. The getter returns whatever the
        /// control holds, and the setter passes any object through.
        /// </summary>
        public virtual object get_ItemCheckboxValue(int lIndex)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ItemCheckboxValue", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ItemCheckboxValue(lIndex);
        }
        
        public virtual void set_ItemCheckboxValue(int lIndex, object param0)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_ItemCheckboxValue", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ItemCheckboxValue(lIndex, param0);
        }
        
        /// <summary>
        /// Takes no arguments. The drag it starts is set up entirely by the control.
        /// </summary>
        public virtual void OLEDrag()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OLEDrag", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.OLEDrag();
        }
        
        /// <summary>
        /// Getter overload without `sortPriority`. Like the ten-argument PrintOneStep, it goes
        /// through reflection and sends Missing.Value for the omitted argument.
        /// </summary>
        public virtual TListProLibCtl.ESortMethod get_ItemSortingMethod(int index)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ItemSortingMethod", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Slot order is `index` then the priority. For example, index 3 gives {3, Missing}.
            // The untyped result of Invoke is cast to ESortMethod on return.
            object[] _parameters = new object[] {
                    index,
                    System.Reflection.Missing.Value};
            System.Type type = typeof(TListProLibCtl._DTList7);
            System.Reflection.MethodInfo methodInfo = type.GetMethod("get_ItemSortingMethod");
            return ((TListProLibCtl.ESortMethod)(methodInfo.Invoke(this.ocx, _parameters)));
        }
        
        /// <summary>
        /// Direct call for when a sort priority is supplied. The `object` priority is forwarded as
        /// is.
        /// </summary>
        public virtual TListProLibCtl.ESortMethod get_ItemSortingMethod(int index, object sortPriority)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ItemSortingMethod", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ItemSortingMethod(index, sortPriority);
        }
        
        /// <summary>
        /// Setter overload without `sortPriority`, done by reflection so that the priority can be
        /// left out.
        /// </summary>
        public virtual void set_ItemSortingMethod(int index, TListProLibCtl.ESortMethod param0)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_ItemSortingMethod", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The assigned value goes last, after the priority slot, to match the three-argument
            // setter below. For example, index 3 with method m gives {3, Missing, m}.
            object[] _parameters = new object[] {
                    index,
                    System.Reflection.Missing.Value,
                    param0};
            System.Type type = typeof(TListProLibCtl._DTList7);
            System.Reflection.MethodInfo methodInfo = type.GetMethod("set_ItemSortingMethod");
            methodInfo.Invoke(this.ocx, _parameters);
        }
        
        /// <summary>
        /// Direct call with an explicit priority. Argument order here is the same as in the
        /// reflective overload above.
        /// </summary>
        public virtual void set_ItemSortingMethod(int index, object sortPriority, TListProLibCtl.ESortMethod param0)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_ItemSortingMethod", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ItemSortingMethod(index, sortPriority, param0);
        }
        
        /// <summary>
        /// Coordinates are floats and `varTarget` is an untyped argument. The result is returned as
        /// `object`, so callers must inspect or cast it.
        /// </summary>
        public virtual object HitTest(float x, float y, object varTarget)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HitTest", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.HitTest(x, y, varTarget);
        }
        
        /// <summary>
        /// Takes no arguments and returns nothing. Any repaint it causes happens inside the
        /// control.
        /// </summary>
        public virtual void UpdateBackground()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UpdateBackground", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.UpdateBackground();
        }

        /// <summary>
        /// URL getter and setter pair. Strings go through without checks, including empty ones.
        /// </summary>
        public virtual string get_ItemURL(int index)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ItemURL", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ItemURL(index);
        }
        
        public virtual void set_ItemURL(int index, string param0)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_ItemURL", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ItemURL(index, param0);
        }
        
        /// <summary>
        /// The bool is passed to and from the control without conversion.
        /// </summary>
        public virtual bool get_ItemHasGrid(int index)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ItemHasGrid", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ItemHasGrid(index);
        }
        
        public virtual void set_ItemHasGrid(int index, bool param0)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_ItemHasGrid", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ItemHasGrid(index, param0);
        }
        
        /// <summary>
        /// Returns the cell definition object the control gives for `index`. The setter below hands
        /// such an object back.
        /// </summary>
        public virtual TListProLibCtl.TListCellDef get_ItemCell(int index)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ItemCell", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ItemCell(index);
        }
        
        public virtual void set_ItemCell(int index, TListProLibCtl.TListCellDef param0)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_ItemCell", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ItemCell(index, param0);
        }
        
        /// <summary>
        /// Tag values are untyped. Any object can be stored, and the getter returns it as `object`.
        /// </summary>
        public virtual object get_ItemTag(int index)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_ItemTag", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_ItemTag(index);
        }
        
        public virtual void set_ItemTag(int index, object param0)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_ItemTag", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_ItemTag(index, param0);
        }
        
        /// <summary>
        /// Both arguments of the interface method are left out, so the call goes through reflection
        /// rather than straight to `ocx`.
        /// </summary>
        public virtual void RefreshItems()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RefreshItems", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Two Missing values fill both parameter slots, telling the control that neither
            // argument was supplied.
            object[] _parameters = new object[] {
                    System.Reflection.Missing.Value,
                    System.Reflection.Missing.Value};
            System.Type type = typeof(TListProLibCtl._DTList7);
            System.Reflection.MethodInfo methodInfo = type.GetMethod("RefreshItems");
            methodInfo.Invoke(this.ocx, _parameters);
        }
        
    }
}

#pragma warning restore 1591
