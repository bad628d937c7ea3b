/*
 * Eleven marker shapes are valued 0 to 10 in declared order, from ipmsCircle at 0 to
 * ipmsHorizontalLine at 10.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("A2991CD6-66C8-4AC3-B8BF-68FBD5504AFC")]
	public enum TxiPlotMarkerStyle
	{
		ipmsCircle,
		ipmsSquare,
		ipmsDiamond,
		ipmsCross,
		ipmsPlus,
		ipmsTriangleUp,
		ipmsTriangleDown,
		ipmsTriangleLeft,
		ipmsTriangleRight,
		ipmsVerticalLine,
		ipmsHorizontalLine
	}
}
