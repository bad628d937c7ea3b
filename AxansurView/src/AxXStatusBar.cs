/*
 * Hosts the XStatusBar ActiveX control. ProgBar, get_Caption, get_Establishment and TruncFileName
 * forward to the COM interface after the usual ocx null check. Callbacks arrive through
 * AxXStatusBarEventMulticaster, whose Click method raises ClickEvent and whose LngSelect method
 * raises LngSelect, always with the wrapper as sender. The sink is connected in CreateSink using
 * the ocx that AttachInterfaces stored.
 */
namespace AxansurView
{
	using System;
	using System.Windows.Forms;
	using System.ComponentModel;

	/// <summary>
	/// ClickEvent is the default designer event, and it is the event raised for the control's Click
	/// callback.
	/// </summary>
	[
		System.ComponentModel.DefaultEvent("ClickEvent"),
		System.Windows.Forms.AxHost.Clsid("{7e2bdfb4-affc-11d3-bf79-0050da3393d8}"),
		System.ComponentModel.DesignTimeVisible(true)
	]
	public class AxXStatusBar : AxHostStandIn.AxHostBase
	{		
		private ansurView._XStatusBar ocx;
		private AxXStatusBarEventMulticaster eventMulticaster;
		private ConnectionPointCookie cookie;
		
		public AxXStatusBar() : 
				base("7e2bdfb4-affc-11d3-bf79-0050da3393d8")
		{
		}
		
		/// <summary>
		/// Read-only and typed as object, so callers cast the result to the type they expect.
		/// </summary>
		[System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), System.Runtime.InteropServices.DispId(1745027072)]
		public virtual  object ProgBar
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ProgBar", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ProgBar;
			}
		}
		public event  System.EventHandler ClickEvent;

		public event __XStatusBar_LngSelectEventHandler LngSelect;
		
		public virtual  string get_Caption()
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_Caption", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.get_Caption();
		}
		
		public virtual  string get_Establishment()
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_Establishment", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.get_Establishment();
		}
		
		/// <summary>
		/// Both arguments are by ref, so the control may rewrite sCap and sfn; the string it
		/// returns is passed back unchanged.
		/// </summary>
		public virtual  string TruncFileName(ref string sCap, ref string sfn)
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TruncFileName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.TruncFileName(ref sCap, ref sfn);
		}
		
		/// <summary>
		/// Failure is dropped, and ClickEvent and LngSelect then never fire.
		/// </summary>
		protected override  void CreateSink()
		{
			try
			{
				this.eventMulticaster = new AxXStatusBarEventMulticaster(this);
				this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ansurView.__XStatusBar));
			}
			catch (System.Exception)
			{
			}
		}
		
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
		/// If the fetch fails, ocx stays null and every member throws InvalidActiveXStateException.
		/// </summary>
		protected override  void AttachInterfaces()
		{
			try
			{
				this.ocx = ((ansurView._XStatusBar)(this.GetOcx()));
			}
			catch (System.Exception)
			{
			}
		}
		internal void RaiseOnClickEvent(object sender, System.EventArgs e)
		{
			if (ClickEvent != null)
				ClickEvent(sender,e);
		}
		internal void RaiseOnLngSelect(object sender, __XStatusBar_LngSelectEvent e)
		{
			if (LngSelect != null)
				LngSelect(sender,e);
		}
	}
	
	#region XStatusBar Event Delegates
	

	public delegate void __XStatusBar_LngSelectEventHandler(object sender, __XStatusBar_LngSelectEvent e);

	#endregion
	
	#region XStatusBar Event Argument classes

	/// <summary>
	/// iLng is public and writable; the multicaster copies it back to the control after the raise
	/// call.
	/// </summary>
	public class __XStatusBar_LngSelectEvent
	{
		
		public short iLng;
		
		public __XStatusBar_LngSelectEvent(short iLng)
		{
		
			this.iLng = iLng;
		}
	}

	#endregion
}
