/*
 * Two reference styles: ipdrScale is 0 and the default, and ipdrPercent is 1.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("1BED7756-6876-47F9-804A-26C032554C32")]
	public enum TxiPlotDigitalReferenceStyle
	{
		ipdrScale,
		ipdrPercent
	}
}
