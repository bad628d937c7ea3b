/*
 * Three export formats valued 0 to 2: metafile, bitmap and JPEG.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	[Guid("AA5A4A3F-1EBE-43B0-AFFD-DAA727FF03F7")]
	public enum TxiPlotExportFormat
	{
		ipefMetaFile,
		ipefBitmap,
		ipefJPEG
	}
}
