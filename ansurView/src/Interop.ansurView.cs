/*
 * Bridges COM connection-point events to .NET delegates for several ansurView interfaces. Each
 * event provider wraps a source object as an IConnectionPointContainer and, when the first handler
 * is added, looks up one connection point by a fixed interface ID and creates a list of sinks.
 * Every added handler gets its own sink helper, which is advised on that connection point and
 * keeps the returned cookie; the sink forwards each incoming COM call to its delegate if that
 * delegate is set. Removing a handler unadvises the first matching sink, and removing the last
 * remaining sink releases the connection point, so a later add starts over with a fresh lookup.
 */
namespace ansurView
{
    /// <summary>
    /// COM-visible sink for the __XSubClasser source interface. With ClassInterfaceType.None no
    /// class interface is generated, so COM reaches it only through the interface it implements,
    /// and FHidden keeps it out of type-library browsing. One instance holds one handler and one
    /// cookie.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class __XSubClasser_SinkHelper : ansurView.__XSubClasser
    {
        
        /// <summary>
        /// Handler this sink forwards to. It stays null until add_WndProc assigns it after Advise,
        /// so a call arriving in that window is dropped by the null check in WndProc.
        /// </summary>
        public ansurView.__XSubClasser_WndProcEventHandler m_WndProcDelegate;

        /// <summary>
        /// Cookie returned by IConnectionPoint.Advise for this sink. remove_WndProc passes it to
        /// Unadvise to detach exactly this sink and no other.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Called by the COM source. All four arguments go to the handler by reference, so values
        /// it writes flow back to the caller. With no handler set, the call returns at once and the
        /// ref values come back unchanged.
        /// </summary>
        public void WndProc(
            ref int lhWnd, ref int uMsg, ref int wParam, ref int lParam)
        {
            if ((m_WndProcDelegate != null))
            {
                m_WndProcDelegate(ref lhWnd, ref uMsg, ref wParam, ref lParam);
            }
        }

        /// <summary>
        /// Internal, so only the event provider creates sinks. A new sink starts unadvised, with
        /// cookie zero and no handler, until add_WndProc fills in both.
        /// </summary>
        internal __XSubClasser_SinkHelper()
        {
            m_dwCookie = 0;
            m_WndProcDelegate = null;
        }
    }

    internal sealed partial class __XSubClasser_EventProvider : ansurView.__XSubClasser_Event, System.IDisposable
    {

        /// <summary>
        /// Source object viewed as a connection-point container. The constructor sets it once, and
        /// only Init uses it, to look up the connection point.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Sinks currently advised through m_ConnectionPoint, in the order they were added. It is
        /// null before the first add and again after the last sink is removed, and remove_WndProc
        /// treats null as nothing to do.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Connection point for the event interface. Null means it has not been looked up yet or
        /// has already been released, and add_WndProc calls Init whenever it finds it null.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point for the event interface and starts an empty sink list;
        /// add_WndProc calls it while holding the provider's lock. If FindConnectionPoint throws,
        /// m_ConnectionPoint stays null and the next add tries again.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
            // The interface ID is built from its 16 raw bytes in the layout the Guid(byte[])
            // constructor expects. It must name the event interface the source object exposes, or
            // no connection point is found.
            System.Guid tempGuid = new System.Guid(new byte[] {
                    142, 
                    73, 
                    239, 
                    23, 
                    126, 
                    100, 
                    212, 
                    17, 
                    191, 
                    121, 
                    0, 
                    80, 
                    218, 
                    51, 
                    147, 
                    216});
            m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            // A new list replaces any earlier one, so Init must run only while m_ConnectionPoint
            // is null, as add_WndProc ensures.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Subscribes a handler: makes sure the connection point exists, creates a dedicated sink,
        /// advises it and records it. Adding the same handler twice creates two sinks, so the
        /// handler runs twice per event and needs two removals.
        /// </summary>
        public void add_WndProc(ansurView.__XSubClasser_WndProcEventHandler handler)
        {
            // Locks on the provider instance so adds and removes never interleave over
            // m_ConnectionPoint and m_aEventSinkHelpers. The finally block releases the lock even
            // if Init or Advise throws.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                ansurView.__XSubClasser_SinkHelper tempSinkHelper = new ansurView.__XSubClasser_SinkHelper();
                int tempCookie = 0;
                // Advise runs before the handler and the list entry are set. If it throws, the
                // sink is never recorded, so no cookie is kept for a sink that was never
                // connected.
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_WndProcDelegate = handler;
                // Recording the sink keeps it reachable from .NET and lets remove_WndProc find it
                // later by its handler.
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unsubscribes a handler by finding the first sink whose delegate equals it, using
        /// delegate equality (same target and method). Each call removes at most one sink, and a
        /// handler that was never added leaves everything unchanged.
        /// </summary>
        public void remove_WndProc(ansurView.__XSubClasser_WndProcEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // A null list means no handler has been added since the provider was created, or
                // since the last sink was removed, so there is nothing to unadvise.
                if ((m_aEventSinkHelpers != null))
                {
                    int tempAdviseCookie;
                    ansurView.__XSubClasser_SinkHelper tempSinkHelper;
                    // tempCount is read before any removal. It serves as the loop bound and also
                    // decides whether this removal empties the list.
                    int tempCount = m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < tempCount))
                    {
                        do
                        {
                            tempSinkHelper = ((ansurView.__XSubClasser_SinkHelper)(m_aEventSinkHelpers[i]));
                            // Skips sinks without a handler, so Equals is never called on null.
                            if (((tempSinkHelper.m_WndProcDelegate != null) 
                                        && tempSinkHelper.m_WndProcDelegate.Equals(handler)))
                            {
                                // The sink is removed while i still indexes it, and the loop stops
                                // right after, so the shifted indexes of later sinks are never
                                // read.
                                m_aEventSinkHelpers.RemoveAt(i);
                                tempAdviseCookie = tempSinkHelper.m_dwCookie;
                                // Unadvise with the stored cookie detaches only this sink from the
                                // COM source.
                                m_ConnectionPoint.Unadvise(tempAdviseCookie);
                                // Example: with 3 sinks, removing the one at index 1 leaves 2 and
                                // keeps the connection point. With tempCount 1 the list is now
                                // empty, so the steps below release the connection point.
                                if ((tempCount > 1))
                                {
                                    break;
                                }
                                // Releasing the runtime callable wrapper and nulling both fields
                                // returns the provider to its initial state. The next add_WndProc
                                // then sees m_ConnectionPoint as null and calls Init to look up a
                                // fresh connection point and list.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                        }
                        while ((i < tempCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Keeps the source object as an IConnectionPointContainer without touching the connection
        /// point; the lookup waits until the first handler is added. The cast throws
        /// InvalidCastException if the object lacks the interface, while a null object passes the
        /// cast and fails only when Init runs.
        /// </summary>
        public __XSubClasser_EventProvider(object sourceObject)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(sourceObject));
        }

        /// <summary>
        /// Only suppresses finalization. Sinks still in the list stay advised and the connection
        /// point is not released here; detaching handlers is left to the remove methods.
        /// </summary>
        public void Dispose()
        {
            System.GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Sink for the __XLogoBarH source interface. It holds only the advise cookie and no handler
    /// delegates, so it forwards nothing to .NET.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class __XLogoBarH_SinkHelper : ansurView.__XLogoBarH
    {

        public int m_dwCookie;

        internal __XLogoBarH_SinkHelper()
        {
            m_dwCookie = 0;
        }
    }

    internal sealed partial class __XLogoBarH_EventProvider : ansurView.__XLogoBarH_Event, System.IDisposable
    {

        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        private System.Collections.ArrayList m_aEventSinkHelpers;

        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Same lookup as the other providers' Init, but against the __XLogoBarH event interface ID
        /// below. It replaces the sink list, so it must run only while m_ConnectionPoint is null.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
            System.Guid tempGuid = new System.Guid(new byte[] {
                    164, 
                    73, 
                    239, 
                    23, 
                    126, 
                    100, 
                    212, 
                    17, 
                    191, 
                    121, 
                    0, 
                    80, 
                    218, 
                    51, 
                    147, 
                    216});
            m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Stores the source as a connection-point container; Init looks up the connection point
        /// itself later.
        /// </summary>
        public __XLogoBarH_EventProvider(object sourceObject)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(sourceObject));
        }

        /// <summary>
        /// Suppresses finalization only; it touches neither m_ConnectionPoint nor any advised sink.
        /// </summary>
        public void Dispose()
        {
            System.GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Cookie-only sink for the __XTestGuideInfo source interface, with no delegates to forward to.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class __XTestGuideInfo_SinkHelper : ansurView.__XTestGuideInfo
    {

        public int m_dwCookie;

        internal __XTestGuideInfo_SinkHelper()
        {
            m_dwCookie = 0;
        }
    }

    internal sealed partial class __XTestGuideInfo_EventProvider : ansurView.__XTestGuideInfo_Event, System.IDisposable
    {

        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        private System.Collections.ArrayList m_aEventSinkHelpers;

        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point for the __XTestGuideInfo event interface and resets the
        /// sink list. Each provider's ID must name its own event interface; reusing another
        /// provider's bytes would look up the wrong connection point.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
            System.Guid tempGuid = new System.Guid(new byte[] {
                    8, 
                    88, 
                    94, 
                    132, 
                    52, 
                    131, 
                    212, 
                    17, 
                    191, 
                    121, 
                    0, 
                    1, 
                    2, 
                    158, 
                    239, 
                    119});
            m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Keeps the source as a connection-point container; nothing is advised until Init has run.
        /// </summary>
        public __XTestGuideInfo_EventProvider(object sourceObject)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(sourceObject));
        }

        public void Dispose()
        {
            System.GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Sink for the __XItemCollEdit source interface, forwarding ItemChange to one handler. Its
    /// provider advises it and stores the cookie on it.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class __XItemCollEdit_SinkHelper : ansurView.__XItemCollEdit
    {
        
        /// <summary>
        /// Set by add_ItemChange after Advise; until then, ItemChange calls are ignored.
        /// </summary>
        public ansurView.__XItemCollEdit_ItemChangeEventHandler m_ItemChangeDelegate;

        public int m_dwCookie;

        /// <summary>
        /// Passes the IDataItem argument straight to the handler without a null check, so the
        /// handler must cope with whatever the source sends.
        /// </summary>
        public void ItemChange(AnsurTypeLib.IDataItem Item)
        {
            if ((m_ItemChangeDelegate != null))
            {
                m_ItemChangeDelegate(Item);
            }
        }

        internal __XItemCollEdit_SinkHelper()
        {
            m_dwCookie = 0;
            m_ItemChangeDelegate = null;
        }
    }

    internal sealed partial class __XItemCollEdit_EventProvider : ansurView.__XItemCollEdit_Event, System.IDisposable
    {

        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        private System.Collections.ArrayList m_aEventSinkHelpers;

        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the __XItemCollEdit event connection point and starts an empty sink list, using
        /// the same lazy setup as the other providers.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
            System.Guid tempGuid = new System.Guid(new byte[] {
                    37, 
                    114, 
                    228, 
                    77, 
                    202, 
                    126, 
                    252, 
                    77, 
                    181, 
                    205, 
                    2, 
                    61, 
                    15, 
                    13, 
                    9, 
                    115});
            m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Same subscribe sequence as add_WndProc: lock, lazy Init, one new sink per call, Advise,
        /// then the handler and the list entry.
        /// </summary>
        public void add_ItemChange(ansurView.__XItemCollEdit_ItemChangeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                ansurView.__XItemCollEdit_SinkHelper tempSinkHelper = new ansurView.__XItemCollEdit_SinkHelper();
                int tempCookie = 0;
                // The cookie from Advise is the only handle for this subscription. It is copied
                // into the sink so remove_ItemChange can find and use it.
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_ItemChangeDelegate = handler;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first sink whose ItemChange handler equals the argument and unadvises it by
        /// its cookie.
        /// </summary>
        public void remove_ItemChange(ansurView.__XItemCollEdit_ItemChangeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int tempAdviseCookie;
                    ansurView.__XItemCollEdit_SinkHelper tempSinkHelper;
                    int tempCount = m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < tempCount))
                    {
                        do
                        {
                            tempSinkHelper = ((ansurView.__XItemCollEdit_SinkHelper)(m_aEventSinkHelpers[i]));
                            if (((tempSinkHelper.m_ItemChangeDelegate != null) 
                                        && tempSinkHelper.m_ItemChangeDelegate.Equals(handler)))
                            {
                                m_aEventSinkHelpers.RemoveAt(i);
                                tempAdviseCookie = tempSinkHelper.m_dwCookie;
                                m_ConnectionPoint.Unadvise(tempAdviseCookie);
                                // If tempCount was 1, the removed sink was the last one, so the
                                // connection point is released and both fields are reset, letting
                                // the next add_ItemChange run Init again. With more sinks, the
                                // break leaves all the others advised.
                                if ((tempCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                        }
                        while ((i < tempCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Stores the source object; the connection point is looked up on the first add_ItemChange.
        /// </summary>
        public __XItemCollEdit_EventProvider(object sourceObject)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(sourceObject));
        }

        public void Dispose()
        {
            System.GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Sink for the __XSplitterV source interface, forwarding SizeControls with its float argument
    /// unchanged.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class __XSplitterV_SinkHelper : ansurView.__XSplitterV
    {
        
        public ansurView.__XSplitterV_SizeControlsEventHandler m_SizeControlsDelegate;

        public int m_dwCookie;

        /// <summary>
        /// DividerPos is passed by value, so the handler cannot send a changed value back to the
        /// source.
        /// </summary>
        public void SizeControls(float DividerPos)
        {
            if ((m_SizeControlsDelegate != null))
            {
                m_SizeControlsDelegate(DividerPos);
            }
        }

        internal __XSplitterV_SinkHelper()
        {
            m_dwCookie = 0;
            m_SizeControlsDelegate = null;
        }
    }

    internal sealed partial class __XSplitterV_EventProvider : ansurView.__XSplitterV_Event, System.IDisposable
    {

        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        private System.Collections.ArrayList m_aEventSinkHelpers;

        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Lazy lookup for the __XSplitterV event connection point; it runs only from
        /// add_SizeControls while m_ConnectionPoint is null.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
            System.Guid tempGuid = new System.Guid(new byte[] {
                    200, 
                    236, 
                    4, 
                    64, 
                    91, 
                    247, 
                    181, 
                    79, 
                    148, 
                    49, 
                    31, 
                    87, 
                    124, 
                    207, 
                    86, 
                    186});
            m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Each call advises a separate sink, so two subscriptions with different handlers give two
        /// COM connections and two cookies.
        /// </summary>
        public void add_SizeControls(ansurView.__XSplitterV_SizeControlsEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                ansurView.__XSplitterV_SinkHelper tempSinkHelper = new ansurView.__XSplitterV_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_SizeControlsDelegate = handler;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Searches linearly from index 0. With sinks A, B, A subscribed, removing A removes the
        /// sink at index 0 and leaves B and the second A advised.
        /// </summary>
        public void remove_SizeControls(ansurView.__XSplitterV_SizeControlsEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int tempAdviseCookie;
                    ansurView.__XSplitterV_SinkHelper tempSinkHelper;
                    int tempCount = m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < tempCount))
                    {
                        do
                        {
                            tempSinkHelper = ((ansurView.__XSplitterV_SinkHelper)(m_aEventSinkHelpers[i]));
                            if (((tempSinkHelper.m_SizeControlsDelegate != null) 
                                        && tempSinkHelper.m_SizeControlsDelegate.Equals(handler)))
                            {
                                m_aEventSinkHelpers.RemoveAt(i);
                                tempAdviseCookie = tempSinkHelper.m_dwCookie;
                                m_ConnectionPoint.Unadvise(tempAdviseCookie);
                                // Compares the count from before the removal: 2 sinks before means
                                // one remains, so the connection point stays open.
                                if ((tempCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                        }
                        while ((i < tempCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        public __XSplitterV_EventProvider(object sourceObject)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(sourceObject));
        }

        public void Dispose()
        {
            System.GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Sink for the __XElementInfo source interface, which raises three events. One sink has a
    /// delegate field for each event, but each add method fills in only one of them, so the other
    /// two calls on that sink do nothing.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class __XElementInfo_SinkHelper : ansurView.__XElementInfo
    {
        
        public ansurView.__XElementInfo_NameChangeEventHandler m_NameChangeDelegate;

        public ansurView.__XElementInfo_ChangeEventHandler m_ChangeDelegate;

        public ansurView.__XElementInfo_ShortCutKeyEventHandler m_ShortCutKeyDelegate;

        public int m_dwCookie;

        /// <summary>
        /// strNewName is passed by reference, so the handler can replace the new name and the
        /// replacement goes back to the source.
        /// </summary>
        public void NameChange(ref string strNewName)
        {
            if ((m_NameChangeDelegate != null))
            {
                m_NameChangeDelegate(ref strNewName);
            }
        }

        /// <summary>
        /// Forwards the argument-less Change event if a handler is set.
        /// </summary>
        public void Change()
        {
            if ((m_ChangeDelegate != null))
            {
                m_ChangeDelegate();
            }
        }

        /// <summary>
        /// Forwards the key code and Shift value as received; both are passed by value.
        /// </summary>
        public void ShortCutKey(short KeyCode, short Shift)
        {
            if ((m_ShortCutKeyDelegate != null))
            {
                m_ShortCutKeyDelegate(KeyCode, Shift);
            }
        }

        /// <summary>
        /// All three handlers start null, and the provider sets exactly one per sink.
        /// </summary>
        internal __XElementInfo_SinkHelper()
        {
            m_dwCookie = 0;
            m_NameChangeDelegate = null;
            m_ChangeDelegate = null;
            m_ShortCutKeyDelegate = null;
        }
    }

    internal sealed partial class __XElementInfo_EventProvider : ansurView.__XElementInfo_Event, System.IDisposable
    {

        /// <summary>
        /// All three events share this one container, sink list and connection point.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Holds the sinks of all three events together, so the count used in each remove method
        /// includes sinks of the other events too.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;

        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Called by whichever of the three add methods runs first while m_ConnectionPoint is null;
        /// later adds reuse the same connection point.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
            System.Guid tempGuid = new System.Guid(new byte[] {
                    54, 
                    26, 
                    171, 
                    79, 
                    247, 
                    85, 
                    60, 
                    64, 
                    180, 
                    186, 
                    9, 
                    136, 
                    63, 
                    54, 
                    231, 
                    128});
            m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Advises a new sink that carries only a NameChange handler. COM still calls Change and
        /// ShortCutKey on it, and those calls return at once.
        /// </summary>
        public void add_NameChange(ansurView.__XElementInfo_NameChangeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                ansurView.__XElementInfo_SinkHelper tempSinkHelper = new ansurView.__XElementInfo_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_NameChangeDelegate = handler;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Checks only sinks whose NameChange handler is set, so sinks added for Change or
        /// ShortCutKey are never removed here.
        /// </summary>
        public void remove_NameChange(ansurView.__XElementInfo_NameChangeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int tempAdviseCookie;
                    ansurView.__XElementInfo_SinkHelper tempSinkHelper;
                    int tempCount = m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < tempCount))
                    {
                        do
                        {
                            tempSinkHelper = ((ansurView.__XElementInfo_SinkHelper)(m_aEventSinkHelpers[i]));
                            if (((tempSinkHelper.m_NameChangeDelegate != null) 
                                        && tempSinkHelper.m_NameChangeDelegate.Equals(handler)))
                            {
                                m_aEventSinkHelpers.RemoveAt(i);
                                tempAdviseCookie = tempSinkHelper.m_dwCookie;
                                m_ConnectionPoint.Unadvise(tempAdviseCookie);
                                // Example: one NameChange sink and one Change sink give tempCount
                                // 2, so removing the NameChange handler breaks here and the Change
                                // sink stays advised on the shared connection point. Only when a
                                // single sink of any event is left does a removal release it.
                                if ((tempCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                        }
                        while ((i < tempCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same sequence as add_NameChange, but the new sink carries only a Change handler.
        /// </summary>
        public void add_Change(ansurView.__XElementInfo_ChangeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                ansurView.__XElementInfo_SinkHelper tempSinkHelper = new ansurView.__XElementInfo_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_ChangeDelegate = handler;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first sink whose Change handler equals the argument. It interacts with the
        /// other events' sinks only through the shared count.
        /// </summary>
        public void remove_Change(ansurView.__XElementInfo_ChangeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int tempAdviseCookie;
                    ansurView.__XElementInfo_SinkHelper tempSinkHelper;
                    int tempCount = m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < tempCount))
                    {
                        do
                        {
                            tempSinkHelper = ((ansurView.__XElementInfo_SinkHelper)(m_aEventSinkHelpers[i]));
                            if (((tempSinkHelper.m_ChangeDelegate != null) 
                                        && tempSinkHelper.m_ChangeDelegate.Equals(handler)))
                            {
                                m_aEventSinkHelpers.RemoveAt(i);
                                tempAdviseCookie = tempSinkHelper.m_dwCookie;
                                m_ConnectionPoint.Unadvise(tempAdviseCookie);
                                if ((tempCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                        }
                        while ((i < tempCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a ShortCutKey handler on its own sink, sharing the lock and connection point
        /// with the other two events.
        /// </summary>
        public void add_ShortCutKey(ansurView.__XElementInfo_ShortCutKeyEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                ansurView.__XElementInfo_SinkHelper tempSinkHelper = new ansurView.__XElementInfo_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_ShortCutKeyDelegate = handler;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first matching ShortCutKey sink. A handler never added for ShortCutKey
        /// leaves the list untouched, even if it was added for another event.
        /// </summary>
        public void remove_ShortCutKey(ansurView.__XElementInfo_ShortCutKeyEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int tempAdviseCookie;
                    ansurView.__XElementInfo_SinkHelper tempSinkHelper;
                    int tempCount = m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < tempCount))
                    {
                        do
                        {
                            tempSinkHelper = ((ansurView.__XElementInfo_SinkHelper)(m_aEventSinkHelpers[i]));
                            if (((tempSinkHelper.m_ShortCutKeyDelegate != null) 
                                        && tempSinkHelper.m_ShortCutKeyDelegate.Equals(handler)))
                            {
                                m_aEventSinkHelpers.RemoveAt(i);
                                tempAdviseCookie = tempSinkHelper.m_dwCookie;
                                m_ConnectionPoint.Unadvise(tempAdviseCookie);
                                if ((tempCount > 1))
                                {
                                    break;
                                }
                                // Releasing here also disconnects the other two events, but only
                                // when the list held just this one sink, so nothing else is
                                // advised at that point.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                        }
                        while ((i < tempCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Stores the source object shared by all three events; no connection point is looked up
        /// yet.
        /// </summary>
        public __XElementInfo_EventProvider(object sourceObject)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(sourceObject));
        }

        /// <summary>
        /// Suppresses finalization only; sinks of all three events stay advised until they are
        /// removed.
        /// </summary>
        public void Dispose()
        {
            System.GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Cookie-only sink for the __XTestWizardRTF source interface; it forwards no calls.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class __XTestWizardRTF_SinkHelper : ansurView.__XTestWizardRTF
    {

        public int m_dwCookie;

        internal __XTestWizardRTF_SinkHelper()
        {
            m_dwCookie = 0;
        }
    }

    internal sealed partial class __XTestWizardRTF_EventProvider : ansurView.__XTestWizardRTF_Event, System.IDisposable
    {

        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        private System.Collections.ArrayList m_aEventSinkHelpers;

        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Lazy connection-point lookup for the __XTestWizardRTF event interface, which resets the
        /// sink list like the other providers.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
            System.Guid tempGuid = new System.Guid(new byte[] {
                    228, 
                    249, 
                    214, 
                    3, 
                    255, 
                    188, 
                    213, 
                    17, 
                    155, 
                    48, 
                    0, 
                    80, 
                    218, 
                    51, 
                    147, 
                    216});
            m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        public __XTestWizardRTF_EventProvider(object sourceObject)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(sourceObject));
        }

        public void Dispose()
        {
            System.GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Sink for the __XActivityList source interface, forwarding SelectionChange to one handler.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class __XActivityList_SinkHelper : ansurView.__XActivityList
    {
        
        public ansurView.__XActivityList_SelectionChangeEventHandler m_SelectionChangeDelegate;

        public int m_dwCookie;

        /// <summary>
        /// Both ids go by reference, so changes the handler makes reach the source; ChangeType, an
        /// ansurView.EListChange value, is passed through as is.
        /// </summary>
        public void SelectionChange(ref string PrevId, ref string NewId, ansurView.EListChange ChangeType)
        {
            if ((m_SelectionChangeDelegate != null))
            {
                m_SelectionChangeDelegate(ref PrevId, ref NewId, ChangeType);
            }
        }

        internal __XActivityList_SinkHelper()
        {
            m_dwCookie = 0;
            m_SelectionChangeDelegate = null;
        }
    }

    internal sealed partial class __XActivityList_EventProvider : ansurView.__XActivityList_Event, System.IDisposable
    {

        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        private System.Collections.ArrayList m_aEventSinkHelpers;

        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the __XActivityList event connection point and creates the sink list.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
            System.Guid tempGuid = new System.Guid(new byte[] {
                    124, 
                    73, 
                    239, 
                    23, 
                    126, 
                    100, 
                    212, 
                    17, 
                    191, 
                    121, 
                    0, 
                    80, 
                    218, 
                    51, 
                    147, 
                    216});
            m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Subscribes a SelectionChange handler with its own advised sink and cookie, under the
        /// provider lock.
        /// </summary>
        public void add_SelectionChange(ansurView.__XActivityList_SelectionChangeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                ansurView.__XActivityList_SinkHelper tempSinkHelper = new ansurView.__XActivityList_SinkHelper();
                int tempCookie = 0;
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_SelectionChangeDelegate = handler;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unsubscribes the first sink with an equal SelectionChange handler. If none is equal, the
        /// loop ends at tempCount and nothing changes.
        /// </summary>
        public void remove_SelectionChange(ansurView.__XActivityList_SelectionChangeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int tempAdviseCookie;
                    ansurView.__XActivityList_SinkHelper tempSinkHelper;
                    int tempCount = m_aEventSinkHelpers.Count;
                    int i = 0;
                    if ((0 < tempCount))
                    {
                        do
                        {
                            tempSinkHelper = ((ansurView.__XActivityList_SinkHelper)(m_aEventSinkHelpers[i]));
                            if (((tempSinkHelper.m_SelectionChangeDelegate != null) 
                                        && tempSinkHelper.m_SelectionChangeDelegate.Equals(handler)))
                            {
                                m_aEventSinkHelpers.RemoveAt(i);
                                tempAdviseCookie = tempSinkHelper.m_dwCookie;
                                m_ConnectionPoint.Unadvise(tempAdviseCookie);
                                // Fewer than two sinks before the removal means the list is now
                                // empty, so the connection point is released.
                                if ((tempCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                        }
                        while ((i < tempCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        public __XActivityList_EventProvider(object sourceObject)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(sourceObject));
        }

        /// <summary>
        /// Suppresses finalization only; advised SelectionChange sinks stay connected until they
        /// are removed.
        /// </summary>
        public void Dispose()
        {
            System.GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Sink for the __XSplitterH source interface, with the same shape as the __XSplitterV sink but
    /// its own handler type.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class __XSplitterH_SinkHelper : ansurView.__XSplitterH
    {
        
        public ansurView.__XSplitterH_SizeControlsEventHandler m_SizeControlsDelegate;

        public int m_dwCookie;

        /// <summary>
        /// Forwards DividerPos to the handler if one is set, and otherwise ignores the call.
        /// </summary>
        public void SizeControls(float DividerPos)
        {
            if ((m_SizeControlsDelegate != null))
            {
                m_SizeControlsDelegate(DividerPos);
            }
        }

        /// <summary>
        /// Starts with no cookie and no handler; its provider fills in both after advising.
        /// </summary>
        internal __XSplitterH_SinkHelper()
        {
            m_dwCookie = 0;
            m_SizeControlsDelegate = null;
        }
    }
}
