/*
 * Picks one of two sides, with bottom-right as 0 and top-left as 1.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("2F38603F-03FB-4BAA-AD86-8644AC77A732")]
	public enum TxiOrientationSide
	{
		iosBottomRight,
		iosTopLeft
	}
}
