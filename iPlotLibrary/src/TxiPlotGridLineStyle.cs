/*
 * Three grid line patterns valued 0 to 2, with solid as the default.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("D7A2ED8B-E942-4BBF-A13A-8F329A392A22")]
	public enum TxiPlotGridLineStyle
	{
		ipglsSolid,
		ipglsDash,
		ipglsDot
	}
}
