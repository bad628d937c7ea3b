/*
 * Five text formats are valued 0 to 4, with iptfValue as 0 and iptfPrice32nds as 4.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("9498939A-836F-474A-8007-68637DBE8845")]
	public enum TxiPlotTextFormat
	{
		iptfValue,
		iptfExponent,
		iptfPrefix,
		iptfDateTime,
		iptfPrice32nds
	}
}
