/*
 * Two form styles: ipfsModal is 0 and ipfsStayOnTop is 1.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("71D6C29D-B85F-4ECD-BC39-55E7E864CAC3")]
	public enum TxiPlotFormStyle
	{
		ipfsModal,
		ipfsStayOnTop
	}
}
