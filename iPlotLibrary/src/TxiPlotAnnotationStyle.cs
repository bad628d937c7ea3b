/*
 * Seven annotation kinds are numbered 0 to 6, and cLineHorizontal and cNoStyle only alias
 * ipasLineY (4) and ipasText (0), adding no new values.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("E6C0F734-A32A-45F3-BC5A-71CDD5D4333B")]
	public enum TxiPlotAnnotationStyle
	{
		ipasText,
		ipasLine,
		ipasRectangle,
		ipasLineX,
		ipasLineY,
		ipasImage,
		ipasTextRectangle,
		cLineHorizontal = ipasLineY,
		cNoStyle = ipasText
	}
}
