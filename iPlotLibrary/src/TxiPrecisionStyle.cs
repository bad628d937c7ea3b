/*
 * Two precision modes: significant digits is 0 and fixed decimal points is 1.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("E586CA28-F233-4B83-9652-25A780577651")]
	public enum TxiPrecisionStyle
	{
		ipsSignificantDigits,
		ipsFixedDecimalPoints
	}
}
