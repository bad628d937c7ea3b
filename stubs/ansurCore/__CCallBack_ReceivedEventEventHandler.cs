// Declaration of the host core's delegate for the __CCallBack.ReceivedEvent event.
using System;

namespace ansurCore
{
    public delegate void __CCallBack_ReceivedEventEventHandler(ref string eventName, ref Array eventData);
}
