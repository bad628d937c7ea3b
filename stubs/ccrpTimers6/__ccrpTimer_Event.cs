// Declaration of the ccrpTimers6 library's event interface of ccrpTimer (a COM timer), which the
// interop code 014 lacks.
using System.Runtime.InteropServices;

namespace ccrpTimers6
{
	[ComEventInterface(typeof(__ccrpTimer), typeof(__ccrpTimer_EventProvider))]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ComVisible(false)]
	public interface __ccrpTimer_Event
	{
		event __ccrpTimer_TimerEventHandler Timer;
	}
}
