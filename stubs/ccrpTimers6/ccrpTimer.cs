// Declaration of the ccrpTimers6 library's coclass interface ccrpTimer (a COM timer), which the
// interop code 014 lacks. Here its CoClass is the managed stand-in ccrpTimerStandIn.
using System.Reflection;
using System.Runtime.InteropServices;

namespace ccrpTimers6
{
	[ComImport]
	[Guid("42F15927-830C-11D2-BBDE-0055003B26DE")]
	[CoClass(typeof(ccrpTimerStandIn))]
	[DefaultMember("Interval")]
	public interface ccrpTimer : _ccrpTimer, __ccrpTimer_Event
	{
		int Interval { get; set; }
		bool Enabled { get; set; }
		Stats Stats { get; }
	}
}
