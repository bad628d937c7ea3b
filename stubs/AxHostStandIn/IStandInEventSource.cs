// Stand-in for an ActiveX control's connection points: a managed stand-in object that raises events
// implements this, and AxHostBase.ConnectionPointCookie hands it the wrapper's event sink.
namespace AxHostStandIn
{
    public interface IStandInEventSource
    {
        /// <summary>Starts calling the sink's methods (the control's event interface) for each event.</summary>
        void Advise(object sink);

        /// <summary>Stops calling the sink.</summary>
        void Unadvise(object sink);
    }
}
