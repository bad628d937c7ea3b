/*
 * Wraps five COM controls (a standard list, a progress sphere, an activity list, a help text and a
 * horizontal splitter) as hosted controls derived from AxHostStandIn.AxHostBase. Each wrapper gets
 * the control's interface from GetOcx in AttachInterfaces and stores it in ocx. Its properties and
 * methods pass straight through to ocx, and they throw InvalidActiveXStateException while ocx is
 * null. CreateSink creates an event multicaster and connects it to the control's event interface
 * through a ConnectionPointCookie, because it uses ocx it only succeeds after AttachInterfaces has
 * set it. The multicaster turns each COM event into an event-args object and calls the wrapper's
 * internal Raise method, which invokes the subscribed .NET handlers.
 */
using Microsoft.CSharp;
using System;
using System.CodeDom;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Drawing;
using System.Reflection;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AxansurView
{
	/// <summary>
	/// Wrapper for the standard-list control, with SelectionChange as its default designer event;
	/// the CLSID passed to the base constructor repeats the one in ClsidAttribute, so the two must
	/// change together.
	/// </summary>
	[DesignTimeVisible(true), ClsidAttribute("{7e2bdf99-affc-11d3-bf79-0050da3393d8}"), DefaultEvent("SelectionChange")]
	public class AxXStandardList : AxHostStandIn.AxHostBase
	{
		/// <summary>
		/// Stays null until AttachInterfaces succeeds; every member below checks it first and
		/// throws InvalidActiveXStateException naming itself and the kind of access, so nothing is
		/// sent to a control that is not attached.
		/// </summary>
		private ansurView._XStandardList ocx;
		/// <summary>
		/// Kept in a field so the sink object stays referenced for as long as the connection point
		/// holds it.
		/// </summary>
		private AxXStandardListEventMulticaster eventMulticaster;
		/// <summary>
		/// Handle for the event connection, used by DetachSink to disconnect; it stays null if
		/// CreateSink failed.
		/// </summary>
		private ConnectionPointCookie cookie;

		public AxXStandardList() : base("7e2bdf99-affc-11d3-bf79-0050da3393d8")
		{
		}

		/// <summary>
		/// Forwards to the control's Enabled property under the name CtlEnabled; Hidden
		/// serialization keeps the designer from writing the value into generated code, so it is
		/// read live from the control.
		/// </summary>
		[DispId(1745027080), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CtlEnabled
		{
			get
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("CtlEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Enabled;
			}
			set
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("CtlEnabled", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Enabled = value;
			}
		}

		[DispId(1745027079), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool HideSelection
		{
			get
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("HideSelection", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.HideSelection;
			}
			set
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("HideSelection", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.HideSelection = value;
			}
		}

		[DispId(1745027078), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool Locked
		{
			get
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("Locked", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Locked;
			}
			set
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("Locked", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Locked = value;
			}
		}

		[DispId(1745027077), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool FullRowSelect
		{
			get
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("FullRowSelect", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.FullRowSelect;
			}
			set
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("FullRowSelect", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.FullRowSelect = value;
			}
		}

		/// <summary>
		/// Read-only count taken from the control on each get; no value is cached here.
		/// </summary>
		[DispId(1745027075), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int ItemCount
		{
			get
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("ItemCount", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.ItemCount;
			}
		}

		/// <summary>
		/// Write-only and hidden from the property browser, so it can only be set from code; the
		/// collection object is handed to the control as is.
		/// </summary>
		[DispId(1745027073), Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual AnsurTypeLib.IStandardColl Filter
		{
			set
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("Filter", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Filter = value;
			}
		}

		/// <summary>
		/// Backing delegate for SelectionChange; it is null while no handler is subscribed.
		/// </summary>
		private __XStandardList_SelectionChangeEventHandler SelectionChangeEvent;

		public event __XStandardList_SelectionChangeEventHandler SelectionChange
		{
			// Synchronized makes add and remove lock on this instance, so concurrent subscriptions
			// do not lose each other's combine or remove; Delegate.Combine and Remove return the
			// other operand unchanged when one side is null.
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				SelectionChangeEvent = (__XStandardList_SelectionChangeEventHandler) System.Delegate.Combine(SelectionChangeEvent, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				SelectionChangeEvent = (__XStandardList_SelectionChangeEventHandler) System.Delegate.Remove(SelectionChangeEvent, value);
			}
		}

		/// <summary>
		/// The control fills both ref strings, and its bool result is returned unchanged; callers
		/// must pass variables, not literals.
		/// </summary>
		public virtual bool get_Value(ref string sAlpha, ref string sComplete)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("get_Value", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.get_Value(ref sAlpha, ref sComplete);
		}

		/// <summary>
		/// Passes both ref strings and param0 to the control as they are, so any value the control
		/// writes back into the ref arguments reaches the caller.
		/// </summary>
		public virtual void set_Value(ref string sAlpha, ref string sComplete, bool param0)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("set_Value", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.set_Value(ref sAlpha, ref sComplete, param0);
		}

		public virtual bool get_ItemValue(int lIdx)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("get_ItemValue", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.get_ItemValue(lIdx);
		}

		public virtual void ShowElement(AnsurTypeLib.ITestElement iteOwner)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("ShowElement", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.ShowElement(iteOwner);
		}

		public virtual void SelectStandards(AnsurTypeLib.IStandardColl iscSelection)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SelectStandards", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.SelectStandards(iscSelection);
		}

		public virtual void GetSelected(AnsurTypeLib.IStandardColl isc)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("GetSelected", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.GetSelected(isc);
		}

		/// <summary>
		/// Creates the multicaster first, because the cookie connects that object to the control's
		/// __XStandardList connection point; any exception is discarded, so a failure leaves cookie
		/// null and SelectionChange never fires, with no error.
		/// </summary>
		protected override void CreateSink()
		{
			try {
				eventMulticaster = new AxXStandardListEventMulticaster(this);
				cookie = new ConnectionPointCookie(ocx, eventMulticaster, typeof(ansurView.__XStandardList));
			} catch (System.Exception) {
			}
		}

		/// <summary>
		/// Any failure while disconnecting is swallowed, including a NullReferenceException when
		/// cookie was never created.
		/// </summary>
		protected override void DetachSink()
		{
			try {
				cookie.Disconnect();
			} catch (System.Exception) {
			}
		}

		/// <summary>
		/// If GetOcx returns an object that does not implement _XStandardList, the cast throws, the
		/// exception is swallowed and ocx stays null, so later member calls report
		/// InvalidActiveXStateException instead.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try {
				ocx = (ansurView._XStandardList) GetOcx();
			} catch (System.Exception) {
			}
		}

		/// <summary>
		/// Called by the multicaster when the control reports a change; handlers run synchronously
		/// in subscription order, and each receives the same args object, so a later handler sees
		/// edits made by an earlier one.
		/// </summary>
		internal void RaiseOnSelectionChange(object sender, __XStandardList_SelectionChangeEvent e)
		{
			if ((SelectionChangeEvent != null)) {
				SelectionChangeEvent(sender, e);
			}
		}
	}

	public delegate void __XStandardList_SelectionChangeEventHandler(object sender, __XStandardList_SelectionChangeEvent e);

	/// <summary>
	/// Event data with public mutable fields; after the handlers return, the multicaster copies
	/// alphaName and completeName back to the control, while a change to selection is not sent
	/// back.
	/// </summary>
	public class __XStandardList_SelectionChangeEvent
	{
		public string alphaName;
		public string completeName;
		public ansurView.EListChange selection;

		public __XStandardList_SelectionChangeEvent(string alphaName, string completeName, ansurView.EListChange selection)
		{
			this.alphaName = alphaName;
			this.completeName = completeName;
			this.selection = selection;
		}
	}

	[ClassInterface(ClassInterfaceType.None)]
	public class AxXStandardListEventMulticaster : ansurView.__XStandardList
	{
		private AxXStandardList parent;

		public AxXStandardListEventMulticaster(AxXStandardList parent)
		{
			this.parent = parent;
		}

		/// <summary>
		/// Example: the control sends alphaName "A"; a handler sets e.alphaName to "B"; the
		/// assignment after the raise writes "B" into the ref parameter, so the control receives
		/// "B" when the call returns.
		/// </summary>
		public virtual void SelectionChange(ref string alphaName, ref string completeName, ansurView.EListChange selection)
		{
			AxansurView.__XStandardList_SelectionChangeEvent e = new AxansurView.__XStandardList_SelectionChangeEvent(alphaName, completeName, selection);
			parent.RaiseOnSelectionChange(parent, e);
			alphaName = e.alphaName;
			completeName = e.completeName;
		}
	}

	/// <summary>
	/// Wrapper for the progress-sphere control; it exposes only the three commands below and no
	/// properties or events.
	/// </summary>
	[DesignTimeVisible(true), ClsidAttribute("{7e2bdfa0-affc-11d3-bf79-0050da3393d8}")]
	public class AxXProgressSphere : AxHostStandIn.AxHostBase
	{
		private ansurView._XProgressSphere ocx;
		private AxXProgressSphereEventMulticaster eventMulticaster;
		private ConnectionPointCookie cookie;

		public AxXProgressSphere() : base("7e2bdfa0-affc-11d3-bf79-0050da3393d8")
		{
		}

		/// <summary>
		/// PStart, PStop and PPause take no arguments and return nothing; each one only checks ocx
		/// and forwards the call.
		/// </summary>
		public virtual void PStart()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("PStart", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.PStart();
		}

		public virtual void PStop()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("PStop", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.PStop();
		}

		public virtual void PPause()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("PPause", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.PPause();
		}

		protected override void CreateSink()
		{
			try {
				eventMulticaster = new AxXProgressSphereEventMulticaster(this);
				cookie = new ConnectionPointCookie(ocx, eventMulticaster, typeof(ansurView.__XProgressSphere));
			} catch (System.Exception) {
			}
		}

		protected override void DetachSink()
		{
			try {
				cookie.Disconnect();
			} catch (System.Exception) {
			}
		}

		protected override void AttachInterfaces()
		{
			try {
				ocx = (ansurView._XProgressSphere) GetOcx();
			} catch (System.Exception) {
			}
		}
	}

	/// <summary>
	/// Declares no event methods of its own, so nothing raised through it reaches
	/// AxXProgressSphere, which defines no events.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public class AxXProgressSphereEventMulticaster : ansurView.__XProgressSphere
	{
		private AxXProgressSphere parent;

		public AxXProgressSphereEventMulticaster(AxXProgressSphere parent)
		{
			this.parent = parent;
		}
	}

	/// <summary>
	/// Wrapper for the activity-list control, with SelectionChange as its default designer event
	/// and the same attach, sink and forward pattern as the standard list.
	/// </summary>
	[DesignTimeVisible(true), ClsidAttribute("{7e2bdfc0-affc-11d3-bf79-0050da3393d8}"), DefaultEvent("SelectionChange")]
	public class AxXActivityList : AxHostStandIn.AxHostBase
	{
		private ansurView._XActivityList ocx;
		private AxXActivityListEventMulticaster eventMulticaster;
		private ConnectionPointCookie cookie;

		public AxXActivityList() : base("7e2bdfc0-affc-11d3-bf79-0050da3393d8")
		{
		}

		/// <summary>
		/// Forwards directly to the control's Locked property; it throws while no control is
		/// attached.
		/// </summary>
		[DispId(1745027072), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool Locked
		{
			get
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("Locked", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Locked;
			}
			set
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("Locked", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Locked = value;
			}
		}

		private __XActivityList_SelectionChangeEventHandler SelectionChangeEvent;

		public event __XActivityList_SelectionChangeEventHandler SelectionChange
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				SelectionChangeEvent = (__XActivityList_SelectionChangeEventHandler) System.Delegate.Combine(SelectionChangeEvent, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				SelectionChangeEvent = (__XActivityList_SelectionChangeEventHandler) System.Delegate.Remove(SelectionChangeEvent, value);
			}
		}

		public virtual void GetSelected(AnsurTypeLib.IActivities iasReturn)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("GetSelected", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.GetSelected(iasReturn);
		}

		/// <summary>
		/// Single-argument form: finds ShowActivities on the _XActivityList interface by name and
		/// invokes it by reflection with iasShow and null as the second argument; exceptions thrown
		/// by the control come back wrapped in TargetInvocationException, not thrown directly as in
		/// the other methods.
		/// </summary>
		public virtual void ShowActivities(AnsurTypeLib.IActivities iasShow)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("ShowActivities", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			object[] varUnmarshalledParameters = new object[] {iasShow, null};
			System.Type ocxType = typeof(ansurView._XActivityList);
			MethodInfo invokeMethodInfo = ocxType.GetMethod("ShowActivities");
			invokeMethodInfo.Invoke(ocx, varUnmarshalledParameters);
		}

		/// <summary>
		/// Two-argument form calls the interface directly, so its exceptions reach the caller
		/// unwrapped.
		/// </summary>
		public virtual void ShowActivities(AnsurTypeLib.IActivities iasShow, AnsurTypeLib.IActivities iasFilter)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("ShowActivities", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.ShowActivities(iasShow, iasFilter);
		}

		/// <summary>
		/// Both the activities collection and the test element are passed to the control as they
		/// are.
		/// </summary>
		public virtual void ShowElement(AnsurTypeLib.IActivities iasTplDef, AnsurTypeLib.ITestElement iteOwner)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("ShowElement", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.ShowElement(iasTplDef, iteOwner);
		}

		public virtual void SelectActivities(AnsurTypeLib.IActivities iasSelect)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("SelectActivities", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.SelectActivities(iasSelect);
		}

		protected override void CreateSink()
		{
			try {
				eventMulticaster = new AxXActivityListEventMulticaster(this);
				cookie = new ConnectionPointCookie(ocx, eventMulticaster, typeof(ansurView.__XActivityList));
			} catch (System.Exception) {
			}
		}

		protected override void DetachSink()
		{
			try {
				cookie.Disconnect();
			} catch (System.Exception) {
			}
		}

		protected override void AttachInterfaces()
		{
			try {
				ocx = (ansurView._XActivityList) GetOcx();
			} catch (System.Exception) {
			}
		}

		internal void RaiseOnSelectionChange(object sender, __XActivityList_SelectionChangeEvent e)
		{
			if ((SelectionChangeEvent != null)) {
				SelectionChangeEvent(sender, e);
			}
		}
	}

	public delegate void __XActivityList_SelectionChangeEventHandler(object sender, __XActivityList_SelectionChangeEvent e);

	/// <summary>
	/// Event data for activity-list selection changes; sActivity and sEvent are copied back to the
	/// control after the handlers run, but elcSelection is not.
	/// </summary>
	public class __XActivityList_SelectionChangeEvent
	{
		public string sActivity;
		public string sEvent;
		public ansurView.EListChange elcSelection;

		public __XActivityList_SelectionChangeEvent(string sActivity, string sEvent, ansurView.EListChange elcSelection)
		{
			this.sActivity = sActivity;
			this.sEvent = sEvent;
			this.elcSelection = elcSelection;
		}
	}

	[ClassInterface(ClassInterfaceType.None)]
	public class AxXActivityListEventMulticaster : ansurView.__XActivityList
	{
		private AxXActivityList parent;

		public AxXActivityListEventMulticaster(AxXActivityList parent)
		{
			this.parent = parent;
		}

		/// <summary>
		/// Builds the args from the incoming values, raises the event with the wrapper as sender,
		/// then writes sActivity and sEvent back into the ref parameters so handler edits reach the
		/// control.
		/// </summary>
		public virtual void SelectionChange(ref string sActivity, ref string sEvent, ansurView.EListChange elcSelection)
		{
			AxansurView.__XActivityList_SelectionChangeEvent e = new AxansurView.__XActivityList_SelectionChangeEvent(sActivity, sEvent, elcSelection);
			parent.RaiseOnSelectionChange(parent, e);
			sActivity = e.sActivity;
			sEvent = e.sEvent;
		}
	}

	/// <summary>
	/// Wrapper for the help-text control; it has properties and methods but no events.
	/// </summary>
	[DesignTimeVisible(true), ClsidAttribute("{17ef4902-647e-11d4-bf79-0050da3393d8}")]
	public class AxXHelpText : AxHostStandIn.AxHostBase
	{
		private ansurView._XHelpText ocx;
		private AxXHelpTextEventMulticaster eventMulticaster;
		private ConnectionPointCookie cookie;

		public AxXHelpText() : base("17ef4902-647e-11d4-bf79-0050da3393d8")
		{
		}

		/// <summary>
		/// The control stores its color as an OLE color value (aliased to UInt32); get converts it
		/// with GetColorFromOleColor and set converts back with GetOleColorFromColor, so callers
		/// only deal with System.Drawing.Color.
		/// </summary>
		[DispId(1745027074), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("System.UInt32")]
		public virtual System.Drawing.Color CtlBackColor
		{
			get
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("CtlBackColor", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return GetColorFromOleColor(ocx.BackColor);
			}
			set
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("CtlBackColor", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.BackColor = GetOleColorFromColor(value);
			}
		}

		[DispId(1745027073), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool Border
		{
			get
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("Border", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Border;
			}
			set
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("Border", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Border = value;
			}
		}

		/// <summary>
		/// Exposed as a method, not a property; it reads the caption from the control on each call.
		/// </summary>
		public virtual string get_Caption()
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("get_Caption", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.get_Caption();
		}

		/// <summary>
		/// Passes dy to the control and returns the control's float result unchanged.
		/// </summary>
		public virtual float AutoSize(float dy)
		{
			if (ocx == null) {
				throw new AxHost.InvalidActiveXStateException("AutoSize", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.AutoSize(dy);
		}

		protected override void CreateSink()
		{
			try {
				eventMulticaster = new AxXHelpTextEventMulticaster(this);
				cookie = new ConnectionPointCookie(ocx, eventMulticaster, typeof(ansurView.__XHelpText));
			} catch (System.Exception) {
			}
		}

		protected override void DetachSink()
		{
			try {
				cookie.Disconnect();
			} catch (System.Exception) {
			}
		}

		protected override void AttachInterfaces()
		{
			try {
				ocx = (ansurView._XHelpText) GetOcx();
			} catch (System.Exception) {
			}
		}
	}

	/// <summary>
	/// Implements the help-text event interface without any event methods; AxXHelpText defines no
	/// events.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public class AxXHelpTextEventMulticaster : ansurView.__XHelpText
	{
		private AxXHelpText parent;

		public AxXHelpTextEventMulticaster(AxXHelpText parent)
		{
			this.parent = parent;
		}
	}

	/// <summary>
	/// Wrapper for the horizontal splitter, with SizeControls as its default designer event.
	/// </summary>
	[DesignTimeVisible(true), ClsidAttribute("{7e2bdfa9-affc-11d3-bf79-0050da3393d8}"), DefaultEvent("SizeControls")]
	public class AxXSplitterH : AxHostStandIn.AxHostBase
	{
		private ansurView._XSplitterH ocx;
		private AxXSplitterHEventMulticaster eventMulticaster;
		private ConnectionPointCookie cookie;

		public AxXSplitterH() : base("7e2bdfa9-affc-11d3-bf79-0050da3393d8")
		{
		}

		[DispId(1745027076), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool Border
		{
			get
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("Border", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Border;
			}
			set
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("Border", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Border = value;
			}
		}

		[DispId(1745027075), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CtlEnabled
		{
			get
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("CtlEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Enabled;
			}
			set
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("CtlEnabled", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Enabled = value;
			}
		}

		/// <summary>
		/// TopMin, BottomMin and SplitScale are float values passed straight through; no range is
		/// checked here, so any limits are enforced only by the control.
		/// </summary>
		[DispId(1745027074), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float TopMin
		{
			get
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("TopMin", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.TopMin;
			}
			set
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("TopMin", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.TopMin = value;
			}
		}

		[DispId(1745027073), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float BottomMin
		{
			get
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("BottomMin", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.BottomMin;
			}
			set
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("BottomMin", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.BottomMin = value;
			}
		}

		[DispId(1745027072), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual float SplitScale
		{
			get
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("SplitScale", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.SplitScale;
			}
			set
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("SplitScale", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.SplitScale = value;
			}
		}

		/// <summary>
		/// Same conversion as the help text's color: OLE color from the control,
		/// System.Drawing.Color to callers, converted in both directions.
		/// </summary>
		[DispId(1745027077), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("System.UInt32")]
		public virtual System.Drawing.Color CtlBackColor
		{
			get
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("CtlBackColor", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return GetColorFromOleColor(ocx.BackColor);
			}
			set
			{
				if (ocx == null) {
					throw new AxHost.InvalidActiveXStateException("CtlBackColor", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.BackColor = GetOleColorFromColor(value);
			}
		}

		/// <summary>
		/// Backing delegate for SizeControls; it is null while no handler is subscribed.
		/// </summary>
		private __XSplitterH_SizeControlsEventHandler SizeControlsEvent;

		public event __XSplitterH_SizeControlsEventHandler SizeControls
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				SizeControlsEvent = (__XSplitterH_SizeControlsEventHandler) System.Delegate.Combine(SizeControlsEvent, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				SizeControlsEvent = (__XSplitterH_SizeControlsEventHandler) System.Delegate.Remove(SizeControlsEvent, value);
			}
		}

		protected override void CreateSink()
		{
			try {
				eventMulticaster = new AxXSplitterHEventMulticaster(this);
				cookie = new ConnectionPointCookie(ocx, eventMulticaster, typeof(ansurView.__XSplitterH));
			} catch (System.Exception) {
			}
		}

		protected override void DetachSink()
		{
			try {
				cookie.Disconnect();
			} catch (System.Exception) {
			}
		}

		protected override void AttachInterfaces()
		{
			try {
				ocx = (ansurView._XSplitterH) GetOcx();
			} catch (System.Exception) {
			}
		}

		/// <summary>
		/// Called by the multicaster with the wrapper as sender; it does nothing when no handler is
		/// subscribed.
		/// </summary>
		internal void RaiseOnSizeControls(object sender, __XSplitterH_SizeControlsEvent e)
		{
			if ((SizeControlsEvent != null)) {
				SizeControlsEvent(sender, e);
			}
		}
	}

	public delegate void __XSplitterH_SizeControlsEventHandler(object sender, __XSplitterH_SizeControlsEvent e);

	/// <summary>
	/// Carries the single float from the control; y is not copied back, so changing it in a handler
	/// has no effect on the control.
	/// </summary>
	public class __XSplitterH_SizeControlsEvent
	{
		public float y;

		public __XSplitterH_SizeControlsEvent(float y)
		{
			this.y = y;
		}
	}

	[ClassInterface(ClassInterfaceType.None)]
	public class AxXSplitterHEventMulticaster : ansurView.__XSplitterH
	{
		private AxXSplitterH parent;

		public AxXSplitterHEventMulticaster(AxXSplitterH parent)
		{
			this.parent = parent;
		}

		/// <summary>
		/// y arrives by value, so unlike the list events nothing is written back after the handlers
		/// run.
		/// </summary>
		public virtual void SizeControls(float y)
		{
			AxansurView.__XSplitterH_SizeControlsEvent e = new AxansurView.__XSplitterH_SizeControlsEvent(y);
			parent.RaiseOnSizeControls(parent, e);
		}
	}
}
