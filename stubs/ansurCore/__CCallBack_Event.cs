// Declaration of the host core's event interface __CCallBack_Event: subscribing to and
// unsubscribing from ReceivedEvent, as 013's __CCallBack_EventProvider implements it (as methods).
namespace ansurCore
{
    public interface __CCallBack_Event
    {
        void add_ReceivedEvent(__CCallBack_ReceivedEventEventHandler h);
        void remove_ReceivedEvent(__CCallBack_ReceivedEventEventHandler h);
    }
}
