/*
 * Five line dash patterns are valued 0 to 4, and the eight further names are aliases, such as
 * pldsDashedDotted for iplsDashDot (3), so no value above 4 exists.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("73129E04-0659-4545-A945-8C14F00FDA8A")]
	public enum TxiPlotLineStyle
	{
		iplsSolid,
		iplsDash,
		iplsDot,
		iplsDashDot,
		iplsDashDotDot,
		pldsSingle = iplsSolid,
		pldsDashed = iplsDash,
		pldsDashedDotted = iplsDashDot,
		tls_Solid = iplsSolid,
		ipsSolid = iplsSolid,
		trlsSolid = iplsSolid,
		trlsDash = iplsDash,
		trlsDot = iplsDot
	}
}
