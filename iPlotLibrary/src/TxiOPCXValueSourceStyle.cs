/*
 * Names four X-value source choices, numbered 0 to 3 in declared order, for COM callers.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("381ECDE9-BC36-460B-B22E-51DE0C35AE36")]
	public enum TxiOPCXValueSourceStyle
	{
		iopcxvsOPCServerTimeStamp,
		iopcxvsSystemTimeStamp,
		iopcxvsElapsedTime,
		iopcxvsElapsedSeconds
	}
}
