// Declaration of the ccrpTimers6 library's coclass interface ccrpCountdown (a COM countdown
// timer), which the interop code 014 lacks. Nothing here creates one.
using System.Reflection;
using System.Runtime.InteropServices;

namespace ccrpTimers6
{
	[ComImport]
	[Guid("42F15931-830C-11D2-BBDE-0055003B26DE")]
	[CoClass(typeof(ccrpCountdownClass))]
	[DefaultMember("Interval")]
	public interface ccrpCountdown : _ccrpCountdown, __ccrpCountdown_Event
	{
	}
}
