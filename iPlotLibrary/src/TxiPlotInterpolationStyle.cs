/*
 * Five interpolation methods valued 0 to 4, and straight line is 0, so it is the default.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("79217A4C-F623-4A66-A559-4288BA4CC3C4")]
	public enum TxiPlotInterpolationStyle
	{
		ipistStraightLine,
		ipistCubicSpline,
		ipistPolynomial,
		ipistRational,
		ipistDifferential
	}
}
