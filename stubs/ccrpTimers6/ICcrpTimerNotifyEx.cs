// Declaration of the ccrpTimers6 library's coclass interface ICcrpTimerNotifyEx (a COM timer's notify
// interface), which the interop code 014 lacks. Nothing here creates one.
using System.Runtime.InteropServices;

namespace ccrpTimers6
{
	[ComImport]
	[Guid("42F15925-830C-11D2-BBDE-0055003B26DE")]
	[CoClass(typeof(ICcrpTimerNotifyExClass))]
	public interface ICcrpTimerNotifyEx : _ICcrpTimerNotifyEx
	{
	}
}
