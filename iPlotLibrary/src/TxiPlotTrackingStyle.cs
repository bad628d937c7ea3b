/*
 * Six tracking styles are valued 0 to 5, and cTrackMaxMin and cTrackNone both alias
 * iptsScaleMinMax, so both read as 0.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("C80A937D-A555-4D70-BF91-B11C5B88F75D")]
	public enum TxiPlotTrackingStyle
	{
		iptsScaleMinMax,
		iptsScaleMax,
		iptsScaleMin,
		iptsScrollSmooth,
		iptsScrollPage,
		iptsExpandCollapse,
		cTrackMaxMin = iptsScaleMinMax,
		cTrackNone = iptsScaleMinMax
	}
}
