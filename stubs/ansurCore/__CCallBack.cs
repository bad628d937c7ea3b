// Declaration of the host core's event interface __CCallBack (the events a CCallBack object
// sends), as 013's __CCallBack_SinkHelper implements it. Its IID is the one 013's
// __CCallBack_EventProvider looks up.
using System;
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("A7827F91-871B-11D4-BF79-0001029EEF77"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface __CCallBack
    {
        void ReceivedEvent(ref string eventName, ref Array eventData);
    }
}
