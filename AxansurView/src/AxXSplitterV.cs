/*
 * Hosts the XSplitterV ActiveX control. It exposes Border, LeftMin, RightMin, SplitScale and the
 * back colour as properties that forward straight to the COM interface, and raises SizeControls
 * when the control calls that callback. Every accessor throws InvalidActiveXStateException while
 * ocx is null, which is the case before AttachInterfaces runs or after it fails. CreateSink
 * connects an AxXSplitterVEventMulticaster that hands the control's float argument to
 * RaiseOnSizeControls.
 */
namespace AxansurView
{
	using System;
	using System.Runtime.InteropServices;
	using System.Windows.Forms;
	using System.ComponentModel;
	using System.Drawing;

	/// <summary>
	/// SizeControls is the event the designer wires up by default.
	/// </summary>
	[
		System.ComponentModel.DefaultEvent("SizeControls"),
		System.ComponentModel.DesignTimeVisible(true),
		System.Windows.Forms.AxHost.Clsid("{7e2bdfa6-affc-11d3-bf79-0050da3393d8}")
	]
	public class AxXSplitterV : AxHostStandIn.AxHostBase
	{		
		private ansurView._XSplitterV ocx;
		
		private AxXSplitterVEventMulticaster eventMulticaster;
		
		private ConnectionPointCookie cookie;
		
		/// <summary>
		/// The base constructor receives the same CLSID as the Clsid attribute.
		/// </summary>
		public AxXSplitterV() : 
				base("7e2bdfa6-affc-11d3-bf79-0050da3393d8")
		{
		}
		
		/// <summary>
		/// Hidden from designer serialization, so the designer does not persist this value; set it
		/// at run time once the control is attached, or the setter throws.
		/// </summary>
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
		
		/// <summary>
		/// No range check happens here; any assigned float goes to the control unchanged, and the
		/// getter returns the control's value as is.
		/// </summary>
		[System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), System.Runtime.InteropServices.DispId(1745027074)]
		public virtual  float LeftMin
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LeftMin", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.LeftMin;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LeftMin", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.LeftMin = value;
			}
		}
		
		/// <summary>
		/// Passed through unchanged in both directions, as LeftMin is.
		/// </summary>
		[System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), System.Runtime.InteropServices.DispId(1745027073)]
		public virtual  float RightMin
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RightMin", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.RightMin;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RightMin", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.RightMin = value;
			}
		}
		
		/// <summary>
		/// Also passed straight through; any validation is left to the control.
		/// </summary>
		[System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), System.Runtime.InteropServices.DispId(1745027072)]
		public virtual  float SplitScale
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SplitScale", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.SplitScale;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SplitScale", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.SplitScale = value;
			}
		}
		
		/// <summary>
		/// Exposed as CtlBackColor but reads and writes the control's BackColor, converting between
		/// OLE colour values and System.Drawing.Color. ComAliasName marks the COM-side type as an
		/// unsigned 32-bit value.
		/// </summary>
		[ComAliasName("System.UInt32"), System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), System.Runtime.InteropServices.DispId(1745027076)]
		public virtual  System.Drawing.Color CtlBackColor
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return GetColorFromOleColor(this.ocx.BackColor);
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.BackColor = GetOleColorFromColor(value);
			}
		}
		/// <summary>
		/// Raised only through RaiseOnSizeControls, which means only while the multicaster is
		/// connected.
		/// </summary>
		public event  __XSplitterV_SizeControlsEventHandler SizeControls;
		
		/// <summary>
		/// Any failure is dropped, which leaves cookie null and SizeControls silent.
		/// </summary>
		protected override  void CreateSink()
		{
			try
			{
				this.eventMulticaster = new AxXSplitterVEventMulticaster(this);
				this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ansurView.__XSplitterV));
			}
			catch (System.Exception)
			{
			}
		}
		
		/// <summary>
		/// A null cookie makes Disconnect throw, and that exception is dropped.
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
		/// A failed fetch leaves ocx null, and every property then throws
		/// InvalidActiveXStateException.
		/// </summary>
		protected override  void AttachInterfaces()
		{
			try
			{
				this.ocx = ((ansurView._XSplitterV)(this.GetOcx()));
			}
			catch (System.Exception)
			{
			}
		}
		/// <summary>
		/// Fires SizeControls with the wrapper as sender; does nothing when there are no handlers.
		/// </summary>
		internal void RaiseOnSizeControls(object sender, __XSplitterV_SizeControlsEvent e)
		{
			if (SizeControls != null)
				SizeControls(sender,e);
		}
	}
	
	#region XSplitterV Event Delegates
	

	public delegate void	__XSplitterV_SizeControlsEventHandler(object sender, __XSplitterV_SizeControlsEvent e);

	#endregion
	
	#region XSplitterV Event Argument classes

	/// <summary>
	/// x holds the float the control passed to its SizeControls callback, copied unchanged.
	/// </summary>
	public class __XSplitterV_SizeControlsEvent
	{
		
		public float x;
		
		public __XSplitterV_SizeControlsEvent(float x)
		{
		
			this.x = x;
		}
	}

	#endregion
}
