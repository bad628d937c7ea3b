/*
 * Six data cursor styles are valued 0 to 5, and the two trailing c-names alias ipcsDeltaY (4) and
 * ipcsDeltaX (3), adding no values.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("239C95AC-C609-45B9-B50D-D454CB42F62E")]
	public enum TxiPlotDataCursorStyle
	{
		ipcsValueXY,
		ipcsValueX,
		ipcsValueY,
		ipcsDeltaX,
		ipcsDeltaY,
		ipcsInverseDeltaX,
		cGraphDataCursorVerticalAverage = ipcsDeltaY,
		cGraphDataCursorHorizontal = ipcsDeltaX
	}
}
