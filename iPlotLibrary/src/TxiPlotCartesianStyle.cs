/*
 * Three cartesian roles valued 0 to 2: none, master and child.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("5543F0F4-8BE1-4B52-A4CE-BECC93FC8B43")]
	public enum TxiPlotCartesianStyle
	{
		ipcsNone,
		ipcsMaster,
		ipcsChild
	}
}
