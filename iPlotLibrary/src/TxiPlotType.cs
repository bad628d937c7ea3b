/*
 * Two plot types: iptPlot is 0 and iptPlotXY is 1.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("9E3BE058-0AF1-4865-A15A-DA1A77E5EF6C")]
	public enum TxiPlotType
	{
		iptPlot,
		iptPlotXY
	}
}
