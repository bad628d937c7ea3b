/*
 * Exposes a COM annotation object to .NET as a class that carries no managed code. The runtime
 * routes every call through COM interop to the object registered under the class GUID. The
 * conversion methods map between annotation positions and pixels. The properties set the reference
 * mode, style, pen, font color, coordinates and visibility.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("B63BA7DF-BF62-44E7-A3F5-363CF902338E")]
	[ComSourceInterfaces("iPlotLibrary.IiPlotAnnotationEvents\0\0")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	public class iPlotAnnotationXClass : IiPlotAnnotationX, iPlotAnnotationX, IiPlotAnnotationEvents_Event
	{
		/// <summary>
		/// The DispId numbers 23 to 26 identify these four conversion methods for IDispatch calls,
		/// and they must stay in step with the COM type library.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(23)]
		public extern virtual int PositionXToPixels([In] double Value);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(24)]
		public extern virtual int PositionYToPixels([In] double Value);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(25)]
		public extern virtual double PixelsXToPosition([In] int Value);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(26)]
		public extern virtual double PixelsYToPosition([In] int Value);

		/// <summary>
		/// PenColor and FontColor travel as raw uint values, while Reference and Style take
		/// TxiPlotReferenceType and TxiPlotAnnotationStyle values.
		/// </summary>
		public extern virtual TxiPlotReferenceType Reference { get; set; }
		public extern virtual string ChannelName { get; set; }
		public extern virtual TxiPlotAnnotationStyle Style { get; set; }
		public extern virtual uint PenColor { get; set; }
		public extern virtual TxPenStyle PenStyle { get; set; }
		public extern virtual int PenWidth { get; set; }
		public extern virtual uint FontColor { get; set; }
		public extern virtual double X { get; set; }
		public extern virtual double Y { get; set; }
		public extern virtual bool Visible { get; set; }
	}
}
