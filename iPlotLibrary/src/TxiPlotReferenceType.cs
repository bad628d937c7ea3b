/*
 * Four reference types are valued 0 to 3, and cPointToChannel and cXDataViewYChannel only alias
 * values 1 and 3.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("A4714B6A-9115-4C0D-8633-039F85ADAC2E")]
	public enum TxiPlotReferenceType
	{
		iprtDataView,
		iprtChannel,
		iprtXChannelYDataView,
		iprtXDataViewYChannel,
		cPointToChannel = iprtChannel,
		cXDataViewYChannel = iprtXDataViewYChannel
	}
}
