/*
 * ipstLinear is 0 and the default, and ipstLog10 is 1.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("C91E7DB4-7EE8-4E4C-BB8F-A368D0FAA17A")]
	public enum TxiPlotScaleType
	{
		ipstLinear,
		ipstLog10
	}
}
