// Declaration of the ccrpTimers6 library's coclass interface ccrpStopWatch (a COM stopwatch),
// which the interop code 014 lacks. Nothing here creates one.
using System.Runtime.InteropServices;

namespace ccrpTimers6
{
	[ComImport]
	[Guid("42F15921-830C-11D2-BBDE-0055003B26DE")]
	[CoClass(typeof(ccrpStopWatchClass))]
	public interface ccrpStopWatch : _ccrpStopWatch
	{
	}
}
