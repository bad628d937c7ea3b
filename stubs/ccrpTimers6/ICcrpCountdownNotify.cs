// Declaration of the ccrpTimers6 library's coclass interface ICcrpCountdownNotify (a COM timer's notify
// interface), which the interop code 014 lacks. Nothing here creates one.
using System.Runtime.InteropServices;

namespace ccrpTimers6
{
	[ComImport]
	[Guid("42F1592D-830C-11D2-BBDE-0055003B26DE")]
	[CoClass(typeof(ICcrpCountdownNotifyClass))]
	public interface ICcrpCountdownNotify : _ICcrpCountdownNotify
	{
	}
}
