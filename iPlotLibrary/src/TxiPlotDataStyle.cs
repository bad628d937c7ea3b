/*
 * Three data storage styles valued 0 to 2, so an unset field reads as ipdsStandard.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("CD7F76FF-58C2-4586-8789-4E79CD09B1A0")]
	public enum TxiPlotDataStyle
	{
		ipdsStandard,
		ipdsCompact,
		ipdsCompactInterval
	}
}
