/*
 * Six limit styles are valued 0 to 5, and the three extra names alias iplsBandY (3) and iplsLineY
 * (1), so two of them share the value 3.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("09B68C0D-6CAA-46F5-8073-A3F359E7E942")]
	public enum TxiPlotLimitStyle
	{
		iplsLineX,
		iplsLineY,
		iplsBandX,
		iplsBandY,
		iplsPolyBandX,
		iplsPolyBandY,
		cHorizontalBetween = iplsBandY,
		ls_BandReverse = iplsBandY,
		ls_HorizontalLine = iplsLineY
	}
}
