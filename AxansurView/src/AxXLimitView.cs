/*
 * Wraps the XLimitView ActiveX control for Windows Forms. Each public method first checks that the
 * COM interface is attached, throwing InvalidActiveXStateException if it is not, and then forwards
 * the call to it. AttachInterfaces stores that interface in ocx. CreateSink then uses the same ocx
 * to connect an AxXLimitViewEventMulticaster, which calls RaiseOnUnitChanged and
 * RaiseOnLimitRemoved to fire the .NET events. Because CreateSink reads ocx, the sink can connect
 * only after AttachInterfaces has succeeded. The parameterless overloads call the control with
 * fixed arguments.
 */
namespace AxansurView
{
	using System;
	using System.Windows.Forms;
	using System.ComponentModel;
	using System.Reflection;

	/// <summary>
	/// DefaultEvent makes UnitChanged the event the designer wires up by default.
	/// </summary>
	[
		System.ComponentModel.DesignTimeVisible(true),
		System.ComponentModel.DefaultEvent("UnitChanged"),
		System.Windows.Forms.AxHost.Clsid("{17ef4931-647e-11d4-bf79-0050da3393d8}")
	]
	public class AxXLimitView : AxHostStandIn.AxHostBase
	{
		/// <summary>
		/// Null until AttachInterfaces succeeds; every wrapper member tests it before touching the
		/// control.
		/// </summary>
		private ansurView._XLimitView ocx;
		
		private AxXLimitViewEventMulticaster eventMulticaster;
		
		/// <summary>
		/// Kept from CreateSink so that DetachSink can disconnect the event sink later.
		/// </summary>
		private ConnectionPointCookie cookie;
		
		/// <summary>
		/// The string passed to the base constructor is the same CLSID as the Clsid attribute
		/// above.
		/// </summary>
		public AxXLimitView() : 
				base("17ef4931-647e-11d4-bf79-0050da3393d8")
		{
		}
		public event  __XLimitView_UnitChangedEventHandler UnitChanged;

		public event System.EventHandler LimitRemoved;

		public virtual void ShowLimitData(AnsurTypeLib.ILimitData ildLimits)
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowLimitData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.ShowLimitData(ildLimits);
		}
		
		/// <summary>
		/// All four strings are by ref, so the control may change them and the caller then sees the
		/// changed values.
		/// </summary>
		public virtual void DefineLimit(ref string sKey, ref string sCaption, ref string sUnitList, ref string sOpList)
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DefineLimit", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.DefineLimit(ref sKey, ref sCaption, ref sUnitList, ref sOpList);
		}

		public virtual  void DisplayHelp()
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DisplayHelp", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			
			// Invokes the control's DisplayHelp by reflection with false and an empty text, the
			// same values a caller could pass to the two-argument overload.
			object[] parameters = new object[] {false, ""};
			System.Type t = typeof(ansurView._XLimitView);
			MethodInfo mi = t.GetMethod("DisplayHelp");
			mi.Invoke(this.ocx, parameters);
		}

		public virtual  void DisplayHelp(bool fVisible, string sHelptxt)
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DisplayHelp", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.DisplayHelp(fVisible, sHelptxt);
		}
		
		/// <summary>
		/// Enables both the high and the low limit.
		/// </summary>
		public virtual  void EnableLimits()
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EnableLimits", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.EnableLimits(true, true);
		}
		
		public virtual  void EnableLimits(bool fHighLimit, bool fLowLimit)
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EnableLimits", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.EnableLimits(fHighLimit, fLowLimit);
		}
		
		public virtual  void ClearKeys()
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClearKeys", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.ClearKeys();
		}
		
		/// <summary>
		/// Calls the control with fDisplayMenu set to false.
		/// </summary>
		public virtual  void DisplayMenu()
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DisplayMenu", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.DisplayMenu(false);
		}
		
		public virtual  void DisplayMenu(bool fDisplayMenu)
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DisplayMenu", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.DisplayMenu(fDisplayMenu);
		}
		
		public virtual  AnsurTypeLib.ICustomControl GetICustom()
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetICustom", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.GetICustom();
		}
		
		/// <summary>
		/// If the multicaster or cookie cannot be created, the exception is dropped and cookie
		/// stays null, so UnitChanged and LimitRemoved are then never raised.
		/// </summary>
		protected override  void CreateSink()
		{
			try
			{
				this.eventMulticaster = new AxXLimitViewEventMulticaster(this);
				this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ansurView.__XLimitView));
			}
			catch (System.Exception)
			{
			}
		}
		
		/// <summary>
		/// When no cookie was made, Disconnect throws NullReferenceException, which is dropped here
		/// as well.
		/// </summary>
		protected override  void DetachSink()
		{
			try
			{
				this.cookie.Disconnect();
			}
			catch (System.Exception)
			{
			}
		}
		
		/// <summary>
		/// A failed fetch or cast is dropped and leaves ocx null, so every wrapper member then
		/// throws InvalidActiveXStateException.
		/// </summary>
		protected override  void AttachInterfaces()
		{
			try
			{
				this.ocx = ((ansurView._XLimitView)(this.GetOcx()));
			}
			catch (System.Exception)
			{
			}
		}
		/// <summary>
		/// Called by the multicaster with the wrapper as sender; when no handler is attached,
		/// nothing happens.
		/// </summary>
		internal void RaiseOnUnitChanged(object sender, __XLimitView_UnitChangedEvent e)
		{
			if (UnitChanged != null)
				UnitChanged(sender,e);
		}
		internal void RaiseOnLimitRemoved(object sender, EventArgs e)
		{
			if (LimitRemoved != null)
				LimitRemoved(sender,e);
		}
	}
	
	#region XLimitView Event Delegates
	

	public delegate void __XLimitView_UnitChangedEventHandler(object sender, __XLimitView_UnitChangedEvent e);

	#endregion
	
	#region XLimitView Event Argument classes

	/// <summary>
	/// Carries the limit whose unit changed, as a plain class with a public field rather than an
	/// EventArgs subclass.
	/// </summary>
	public class __XLimitView_UnitChangedEvent
	{
		
		public AnsurTypeLib.ILimit ilmLimit;
		
		public __XLimitView_UnitChangedEvent(AnsurTypeLib.ILimit ilmLimit)
		{
		
			this.ilmLimit = ilmLimit;
		}
	}
	#endregion
}
