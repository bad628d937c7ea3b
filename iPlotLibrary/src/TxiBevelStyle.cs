/*
 * Lists three bevel styles, none, raised and lowered, valued 0, 1 and 2 for COM callers.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("52F5F066-3307-4947-81F3-4A45C892B90B")]
	public enum TxiBevelStyle
	{
		ibsNone,
		ibsRaised,
		ibsLowered
	}
}
