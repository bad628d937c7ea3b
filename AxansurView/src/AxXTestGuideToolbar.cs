/*
 * Hosts the XTestGuideToolbar ActiveX control and has no members beyond the sink lifecycle.
 * AttachInterfaces stores the COM interface in ocx, CreateSink uses it to connect an empty
 * multicaster, and DetachSink disconnects that cookie.
 */
namespace AxansurView
{
	using System;
	using System.Windows.Forms;
	using System.ComponentModel;

	[
		System.ComponentModel.DesignTimeVisible(true),
		System.Windows.Forms.AxHost.Clsid("{845e5804-8334-11d4-bf79-0001029eef77}")
	]
	public class AxXTestGuideToolbar : AxHostStandIn.AxHostBase
	{
		private ansurView._XTestGuideToolbar ocx;
		
		private AxXTestGuideToolbarEventMulticaster eventMulticaster;
		
		private ConnectionPointCookie cookie;
		
		/// <summary>
		/// Same CLSID as the Clsid attribute on the class.
		/// </summary>
		public AxXTestGuideToolbar() : 
				base("845e5804-8334-11d4-bf79-0001029eef77")
		{
		}
		
		protected override  void CreateSink()
		{
			try
			{
				this.eventMulticaster = new AxXTestGuideToolbarEventMulticaster(this);
				this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ansurView.__XTestGuideToolbar));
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
		/// If this fails, ocx stays null and the later CreateSink call cannot connect.
		/// </summary>
		protected override  void AttachInterfaces()
		{
			try
			{
				this.ocx = ((ansurView._XTestGuideToolbar)(this.GetOcx()));
			}
			catch (System.Exception)
			{
			}
		}
	}
}
