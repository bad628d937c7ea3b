/*
 * Four rotation steps valued 0 to 3, so ira090 is 1, and 1 times 90 matches its name.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("85827EF9-07FD-4575-BEA8-3A5D5A68960C")]
	public enum TxiRotationAngle
	{
		ira000,
		ira090,
		ira180,
		ira270
	}
}
