/*
 * Three point states valued 0 to 2, so an unset field reads as ipdpsValid.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("E763EAFD-5F6B-4473-A621-2E65AA964AF5")]
	public enum TxiPlotDataPointStatus
	{
		ipdpsValid,
		ipdpsNull,
		ipdpsEmpty
	}
}
