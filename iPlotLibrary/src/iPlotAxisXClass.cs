/*
 * Binds an X axis implemented in COM to .NET. The runtime forwards each extern member to the COM
 * object registered under the class GUID, so all behavior lives on the COM side. The methods
 * convert between axis values, pixels and percentages, format labels, zoom, and feed tracking
 * data. The properties hold the visible range, the tracking and scroll settings, the title and the
 * label spacing.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("178B6E4E-2135-4145-A159-A7624E3E67F8")]
	[ComSourceInterfaces("iPlotLibrary.IiPlotAxisXEvents\0\0")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	public class iPlotAxisXClass : IiPlotAxisX, iPlotAxisX, IiPlotAxisXEvents_Event
	{
		/// <summary>
		/// The label comes back as a BSTR and is marshaled into a managed string, so the caller
		/// receives an ordinary .NET string for the given value.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(34)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public extern virtual string GetLabelText([In] double Value);

		/// <summary>
		/// NewTrackingData, ResetFirstAlign and Zoom carry DispIds 35 to 37, and these ids must
		/// match the COM type library for late-bound calls to reach the right member.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(35)]
		public extern virtual void NewTrackingData([In] double Value);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(36)]
		public extern virtual void ResetFirstAlign();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(37)]
		public extern virtual void Zoom([In] double Value);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(38)]
		public extern virtual int PositionToPixels([In] double Value);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(39)]
		public extern virtual double PixelsToPosition([In] int Value);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(40)]
		public extern virtual bool ValueOnScale([In] double Value);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(46)]
		public extern virtual void UpdateResumeValues();

		/// <summary>
		/// The DispIds jump from 46 to 60 here, because the numbers need not be consecutive, only
		/// equal to those the COM object publishes.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(60)]
		public extern virtual double PositionToPercent([In] double Value);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(61)]
		public extern virtual double PercentToPosition([In] double Value);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(62)]
		public extern virtual void ZoomToFit();

		/// <summary>
		/// Max is read-only here, unlike Min and Span, which both have setters.
		/// </summary>
		public extern virtual double Min { get; set; }
		public extern virtual double Max { get; }
		public extern virtual double Span { get; set; }
		public extern virtual bool TrackingEnabled { get; set; }
		/// <summary>
		/// TrackingStyle takes TxiPlotTrackingStyle, whose cTrackNone alias is also 0, the same as
		/// iptsScaleMinMax.
		/// </summary>
		public extern virtual TxiPlotTrackingStyle TrackingStyle { get; set; }
		public extern virtual double ScrollMin { get; set; }
		public extern virtual double ScrollMax { get; set; }
		public extern virtual bool ScrollMinMaxEnabled { get; set; }
		public extern virtual string Title { get; set; }
		public extern virtual double DesiredIncrement { get; set; }
		public extern virtual double DesiredStart { get; set; }
		public extern virtual int LabelSeparation { get; set; }
		public extern virtual bool Enabled { get; set; }
	}
}
