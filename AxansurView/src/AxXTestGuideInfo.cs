/*
 * Hosts the XTestGuideInfo ActiveX control through its XTestGuideInfo___v0 interface. It exposes
 * Picture and Border as properties, get_MtiToolTip, and Initialize, which hands an element-info
 * object to the control. Picture converts between System.Drawing.Image and stdole.StdPicture on
 * every get and set. Every member needs ocx, which AttachInterfaces sets. The sink connected in
 * CreateSink has no callbacks to forward.
 */
namespace AxansurView
{
	using System;
	using System.Runtime.InteropServices;
	using System.Windows.Forms;
	using System.ComponentModel;
	using System.Drawing;

	[
		System.ComponentModel.DesignTimeVisible(true),
		System.Windows.Forms.AxHost.Clsid("{7e2bdfba-affc-11d3-bf79-0050da3393d8}")
	]
	public class AxXTestGuideInfo : AxHostStandIn.AxHostBase
	{
		private ansurView.XTestGuideInfo___v0 ocx;
		
		private AxXTestGuideInfoEventMulticaster eventMulticaster;
		
		private ConnectionPointCookie cookie;
		
		public AxXTestGuideInfo() : 
				base("7e2bdfba-affc-11d3-bf79-0050da3393d8")
		{
		}
		
		/// <summary>
		/// Each get converts the control's current picture, and each set converts the assigned
		/// Image to a StdPicture before storing it. Hidden, so the designer does not persist it.
		/// </summary>
		[ComAliasName("stdole.StdPicture"), System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), System.Runtime.InteropServices.DispId(1745027073)]
		public virtual  System.Drawing.Image Picture
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Picture", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return GetPictureFromIPicture(this.ocx.Picture);
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Picture", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.Picture = ((stdole.StdPicture)(GetIPictureFromPicture(value)));
			}
		}

		[System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), System.Runtime.InteropServices.DispId(1745027075)]
		public virtual  bool Border
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Border", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.Border;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Border", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.Border = value;
			}
		}
		
		public virtual  string get_MtiToolTip()
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_MtiToolTip", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.get_MtiToolTip();
		}
		
		/// <summary>
		/// Passes the element-info object straight to the control; nothing is checked or kept here.
		/// </summary>
		public virtual  void Initialize(AnsurTypeLib.IElementInfo ieiInfo)
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Initialize", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.Initialize(ieiInfo);
		}
		
		/// <summary>
		/// Failure is dropped; since the multicaster has no callbacks, only the cookie is lost.
		/// </summary>
		protected override  void CreateSink()
		{
			try
			{
				this.eventMulticaster = new AxXTestGuideInfoEventMulticaster(this);
				this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ansurView.__XTestGuideInfo));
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
		/// A failed cast leaves ocx null, so Picture, Border and the methods all throw afterwards.
		/// </summary>
		protected override  void AttachInterfaces()
		{
			try
			{
				this.ocx = ((ansurView.XTestGuideInfo___v0)(this.GetOcx()));
			}
			catch (System.Exception)
			{
			}
		}
	}
}
