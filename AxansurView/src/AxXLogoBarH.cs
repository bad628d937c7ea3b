/*
 * Hosts the XLogoBarH ActiveX control and exposes its Logo picture through get_Logo and let_Logo,
 * converting between System.Drawing.Image and the stdole picture type the control uses. Both
 * methods throw InvalidActiveXStateException until AttachInterfaces has stored the COM interface
 * in ocx. CreateSink connects an AxXLogoBarHEventMulticaster, which declares no callbacks, so this
 * wrapper raises no events of its own.
 */
namespace AxansurView
{
	using System;
	using System.Windows.Forms;
	using System.ComponentModel;
	using System.Drawing;

	[
		System.Windows.Forms.AxHost.Clsid("{7e2bdfa3-affc-11d3-bf79-0050da3393d8}"),
		System.ComponentModel.DesignTimeVisible(true)
	]
	public class AxXLogoBarH : AxHostStandIn.AxHostBase
	{
		private ansurView._XLogoBarH ocx;
		
		private AxXLogoBarHEventMulticaster eventMulticaster;
		
		private ConnectionPointCookie cookie;
		
		/// <summary>
		/// The base constructor gets the same CLSID as the Clsid attribute.
		/// </summary>
		public AxXLogoBarH() : 
				base("7e2bdfa3-affc-11d3-bf79-0050da3393d8")
		{
		}
		
		public virtual  System.Drawing.Image get_Logo()
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_Logo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return GetPictureFromIPicture(this.ocx.get_Logo());
		}
		
		/// <summary>
		/// The image is converted to a StdPicture and passed by ref. Afterwards param0 is replaced
		/// with the conversion of whatever the control left in track0.
		/// </summary>
		public virtual  void let_Logo(ref System.Drawing.Image param0)
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("let_Logo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			stdole.StdPicture track0 = (stdole.StdPicture)GetIPictureFromPicture(param0);
			this.ocx.let_Logo(ref track0);
			param0 = GetPictureFromIPicture(track0);
		}
		
		protected override  void CreateSink()
		{
			try
			{
				this.eventMulticaster = new AxXLogoBarHEventMulticaster(this);
				this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ansurView.__XLogoBarH));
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
		/// A failure here is dropped and leaves ocx null, so CreateSink cannot connect and both
		/// Logo methods throw.
		/// </summary>
		protected override  void AttachInterfaces()
		{
			try
			{
				this.ocx = ((ansurView._XLogoBarH)(this.GetOcx()));
			}
			catch (System.Exception)
			{
			}
		}
	}
}
