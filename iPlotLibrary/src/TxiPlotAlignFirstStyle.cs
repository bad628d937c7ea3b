/*
 * Four first-alignment choices valued 0 to 3, with ipafsNone last at 3.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("BF2F9ADB-7B0C-4555-B84E-9D52ADA94EDE")]
	public enum TxiPlotAlignFirstStyle
	{
		ipafsMin,
		ipafsMax,
		ipafsAuto,
		ipafsNone
	}
}
