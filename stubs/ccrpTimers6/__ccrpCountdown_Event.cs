// Declaration of the ccrpTimers6 library's event interface of ccrpCountdown (a COM countdown
// timer), which the interop code 014 lacks. Nothing here subscribes to it.
using System.Runtime.InteropServices;

namespace ccrpTimers6
{
	[ComEventInterface(typeof(__ccrpCountdown), typeof(__ccrpCountdown_EventProvider))]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ComVisible(false)]
	public interface __ccrpCountdown_Event
	{
	}
}
