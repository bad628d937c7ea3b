/*
 * Connects a COM event source to .NET delegates through a single connection point that every event
 * shares. Each add_ method wraps one handler in a new sink helper, advises that helper on the
 * connection point and keeps it in a list with the cookie the source returned. The connection
 * point and the list are created lazily by Init on the first add, from the container given to the
 * constructor. Each remove_ method finds the first helper holding an equal handler for its event
 * and unadvises it; if that was the last helper, it releases the connection point and clears both
 * fields so a later add starts over. Every add and remove locks on the provider instance, so
 * subscription changes run one at a time.
 */
namespace TListProLibCtl {
    
    
    internal sealed partial class _DTList7Events_EventProvider : _DTList7Events_Event, System.IDisposable {
        
        /// <summary>
        /// Set once by the constructor. Init queries it for the connection point on the first add
        /// and again after each full teardown.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds one sink helper per successful add across all events, in the order they were
        /// added. It is null before the first add and again after the last helper is removed, and
        /// remove methods test for that null before doing any work.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null until the first add and again after the last helper is removed; add methods test it
        /// to decide whether Init must run. Every event advises its sinks on this one point.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Looks up the shared connection point and starts the helper list. Callers hold the
        /// instance lock and call it only while m_ConnectionPoint is null. If the lookup throws,
        /// neither field changes, so the next add tries again.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            // The sixteen bytes go through the Guid byte-array constructor to form the interface
            // identifier requested from the container. The lookup depends on them staying byte for
            // byte as written.
            System.Guid IID_I_DTList7Events = new System.Guid(new byte[] {
                        2,
                        23,
                        252,
                        163,
                        76,
                        146,
                        213,
                        17,
                        143,
                        229,
                        0,
                        4,
                        172,
                        216,
                        70,
                        234});
            // Asks the container for its connection point for that interface. The identifier is
            // passed by ref because the interop signature declares it that way, and pCP receives
            // the result.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref IID_I_DTList7Events, out pCP);
            // Assigned before the list is created; this field is the one the add methods test to
            // decide whether Init is needed.
            this.m_ConnectionPoint = pCP;
            // Wherever Init is reached, the list is already null, so this new empty list replaces
            // nothing.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Subscribes a PreparePage handler. Each call creates its own sink helper, so adding the
        /// same handler twice leaves two helpers with two cookies in the list, one per Advise.
        /// </summary>
        public void add_PreparePage(_DTList7Events_PreparePageEventHandler handler) {
            // Locks on this instance, the same lock every add and remove method takes. The Init
            // check, the Advise and the list update therefore happen as one step relative to other
            // subscribers.
            System.Threading.Monitor.Enter(this);
            try {
                // A null connection point means either no add has run yet or the last handler of
                // any event was removed. Init then fetches the point again and starts a new helper
                // list.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                // A separate helper per handler gives each subscription its own cookie, which is
                // what lets a remove call unadvise exactly one handler.
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                // Advise hands the helper to the source as its sink and returns the cookie that
                // identifies this connection. If it throws, the helper never reaches the list and
                // the finally block still releases the lock.
                this.m_ConnectionPoint.Advise(helper, out cookie);
                // The cookie is kept on the helper because remove_PreparePage passes it back to
                // Unadvise.
                helper.m_dwCookie = cookie;
                // Only the PreparePage slot is set here. Remove methods for other events pass over
                // a helper unless their own slot is non-null and equal to the handler.
                helper.m_PreparePageDelegate = handler;
                // Appending last means a helper appears in the list only after Advise has
                // succeeded and its cookie is stored.
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                // Exit in finally releases the lock even when Init or Advise throws.
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes the first PreparePage helper whose handler equals the given one, so a
        /// handler added twice needs two calls. Example: list [A(PreparePage=h), B(Click=k)], count
        /// 2. Index 0 matches, A is removed and unadvised, and since count was 2 the loop breaks
        /// with B still connected.
        /// </summary>
        public void remove_PreparePage(_DTList7Events_PreparePageEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // A null list means nothing is subscribed, or everything was torn down, so the
                // call does nothing.
                if ((this.m_aEventSinkHelpers != null)) {
                    // Count is read once, before any removal. The loop stops right after a
                    // removal, so this count is never used to index the shortened list.
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    // An empty list skips the loop; without this guard the do-while would read
                    // index 0.
                    if ((0 < count)) {
                        do {
                            // The entry is cast back to the helper type; the list only ever
                            // receives helpers from the add methods.
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            // Only a helper whose PreparePage slot is non-null and equal to the
                            // handler matches. Equals compares the stored delegate with the
                            // argument, so a null handler matches nothing.
                            if (((helper.m_PreparePageDelegate != null) 
                                        && helper.m_PreparePageDelegate.Equals(handler))) {
                                // The helper leaves the list before Unadvise is called; if
                                // Unadvise throws, the helper is already gone from the list.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                // The cookie saved at add time tells the source which sink to
                                // drop.
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // count holds the size before the removal, so count > 1 means
                                // other helpers remain and the shared connection point must stay.
                                if ((count > 1)) {
                                    break;
                                }
                                // Reached only when the removed helper was the only one. The
                                // runtime wrapper of the connection point is released immediately.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                // Clearing both fields returns the provider to its starting state,
                                // so the next add for any event calls Init again.
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            // No match at this index, so the search moves on. After count steps
                            // without a match, the handler was not subscribed and nothing changes.
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an AutoDragRequest handler in the same way as the other add methods. Under
        /// the instance lock, Init runs if no connection point is held; then a new helper is
        /// advised, and its cookie and handler are stored before it joins the list. Two different
        /// handlers for this event give two helpers and two cookies.
        /// </summary>
        public void add_AutoDragRequest(_DTList7Events_AutoDragRequestEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_AutoDragRequestDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Searches the helper list from index 0 for a helper whose AutoDragRequest slot equals the
        /// handler. Example: three helpers with the match at index 2. Indexes 0 and 1 are skipped,
        /// index 2 is removed and unadvised, and because count was 3 the connection point is kept.
        /// </summary>
        public void remove_AutoDragRequest(_DTList7Events_AutoDragRequestEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_AutoDragRequestDelegate != null) 
                                        && helper.m_AutoDragRequestDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds an AutoDragComplete handler. If this is the first subscription of any event on the
        /// provider, Init runs first and looks up the connection point on the container given to
        /// the constructor. Later adds reuse that point until the last helper is removed.
        /// </summary>
        public void add_AutoDragComplete(_DTList7Events_AutoDragCompleteEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_AutoDragCompleteDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes at most one AutoDragComplete subscription per call. When the list held a single
        /// helper and it matches, the call also releases the connection point and nulls both
        /// fields. A handler that is not in the list leaves everything unchanged after count
        /// iterations.
        /// </summary>
        public void remove_AutoDragComplete(_DTList7Events_AutoDragCompleteEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_AutoDragCompleteDelegate != null) 
                                        && helper.m_AutoDragCompleteDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registers a TitlesResize handler on the shared connection point. The helper gets its
        /// cookie from Advise and then its handler, and both are in place before the helper becomes
        /// visible in the list to remove methods, which read the list only under the same lock.
        /// </summary>
        public void add_TitlesResize(_DTList7Events_TitlesResizeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_TitlesResizeDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes a TitlesResize handler. Example of a full teardown: one helper in the list,
        /// count 1. It matches at index 0 and is removed and unadvised; count &gt; 1 is false, so
        /// the connection point is released and the list set to null, and the next add calls Init.
        /// </summary>
        public void remove_TitlesResize(_DTList7Events_TitlesResizeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_TitlesResizeDelegate != null) 
                                        && helper.m_TitlesResizeDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a MouseWheel handler. Each call advises a separate sink, so the source holds
        /// one connection per subscribed handler across all events. With MouseWheel and Click each
        /// added once, the list holds two helpers, each with its own cookie.
        /// </summary>
        public void add_MouseWheel(_DTList7Events_MouseWheelEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MouseWheelDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Finds the first helper whose MouseWheel slot is non-null and equal to the handler, drops
        /// it from the list and unadvises its cookie. Helpers added for other events sit in the
        /// same list and are passed over unless their MouseWheel slot passes that test.
        /// </summary>
        public void remove_MouseWheel(_DTList7Events_MouseWheelEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_MouseWheelDelegate != null) 
                                        && helper.m_MouseWheelDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a GridCellRequestEditing handler while holding the lock on this instance. Because
        /// the lock object is the provider itself, remove calls for unrelated events also wait for
        /// this add to finish.
        /// </summary>
        public void add_GridCellRequestEditing(_DTList7Events_GridCellRequestEditingEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GridCellRequestEditingDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first GridCellRequestEditing subscription whose delegate equals the handler.
        /// Delegate equality compares target and method, so a new delegate built from the same
        /// method on the same instance matches one added earlier.
        /// </summary>
        public void remove_GridCellRequestEditing(_DTList7Events_GridCellRequestEditingEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GridCellRequestEditingDelegate != null) 
                                        && helper.m_GridCellRequestEditingDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GridCellAfterEditing handler. Init may throw before anything is stored, or
        /// Advise may throw after Init succeeded. In the second case the connection point stays set
        /// with an empty list, and the next add skips Init and tries Advise again.
        /// </summary>
        public void add_GridCellAfterEditing(_DTList7Events_GridCellAfterEditingEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GridCellAfterEditingDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes one GridCellAfterEditing handler. Example: list [A(GridCellAfterEditing=h),
        /// B(GridCellAfterEditing=h)], count 2. A matches and is removed and unadvised, and count
        /// &gt; 1 breaks out, leaving B subscribed. A second call with h then removes B and tears
        /// down the connection point.
        /// </summary>
        public void remove_GridCellAfterEditing(_DTList7Events_GridCellAfterEditingEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GridCellAfterEditingDelegate != null) 
                                        && helper.m_GridCellAfterEditingDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a GridCellEditingKeyDown handler. The list grows by one per successful call and is
        /// not checked for duplicates, so callers that add the same handler repeatedly must remove
        /// it the same number of times.
        /// </summary>
        public void add_GridCellEditingKeyDown(_DTList7Events_GridCellEditingKeyDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GridCellEditingKeyDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the GridCellEditingKeyDown helper for the handler. When the list is null, for
        /// example before any add or right after the last handler of any event was removed, the
        /// call returns at once without touching the connection point.
        /// </summary>
        public void remove_GridCellEditingKeyDown(_DTList7Events_GridCellEditingKeyDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GridCellEditingKeyDownDelegate != null) 
                                        && helper.m_GridCellEditingKeyDownDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GridCellEditingKeyPress handler. The stored cookie is the only link between
        /// this helper and its connection on the source; remove_GridCellEditingKeyPress passes it
        /// back to Unadvise.
        /// </summary>
        public void add_GridCellEditingKeyPress(_DTList7Events_GridCellEditingKeyPressEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GridCellEditingKeyPressDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes a GridCellEditingKeyPress handler. Because the loop breaks immediately
        /// after RemoveAt, the index is never advanced past the gap the removal leaves, and the
        /// count read before the loop is never used against the shorter list.
        /// </summary>
        public void remove_GridCellEditingKeyPress(_DTList7Events_GridCellEditingKeyPressEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GridCellEditingKeyPressDelegate != null) 
                                        && helper.m_GridCellEditingKeyPressDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a GridCellEditingKeyUp handler. Advise goes to the connection point shared by every
        /// event, which Init looks up once per lifetime of the list.
        /// </summary>
        public void add_GridCellEditingKeyUp(_DTList7Events_GridCellEditingKeyUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GridCellEditingKeyUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first matching GridCellEditingKeyUp helper. Whether the connection point is
        /// released depends only on the count before removal, not on which events the remaining
        /// helpers serve: a leftover Click helper keeps the point alive just as another
        /// GridCellEditingKeyUp helper would.
        /// </summary>
        public void remove_GridCellEditingKeyUp(_DTList7Events_GridCellEditingKeyUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GridCellEditingKeyUpDelegate != null) 
                                        && helper.m_GridCellEditingKeyUpDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GridCellEditingChange handler. Holding the lock across Init and Advise
        /// stops two threads from both seeing a null connection point and each running Init, where
        /// the second Init would replace the list the first had just filled.
        /// </summary>
        public void add_GridCellEditingChange(_DTList7Events_GridCellEditingChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GridCellEditingChangeDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes a GridCellEditingChange handler under the instance lock, so the list cannot
        /// change between reading count and indexing it. Worked case: count 4 with the match at
        /// index 1. Index 0 does not match, index 1 is removed, and the loop ends with three
        /// helpers left.
        /// </summary>
        public void remove_GridCellEditingChange(_DTList7Events_GridCellEditingChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GridCellEditingChangeDelegate != null) 
                                        && helper.m_GridCellEditingChangeDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds an ItemEditingChange handler. The new helper goes to the end of the list, and
        /// remove methods search from the front, so among equal handlers the one added earliest is
        /// removed first.
        /// </summary>
        public void add_ItemEditingChange(_DTList7Events_ItemEditingChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_ItemEditingChangeDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the earliest ItemEditingChange helper that holds an equal handler. If that
        /// helper was the last one in the list, the connection point reference is released and
        /// cleared, and this provider holds no reference to it afterwards.
        /// </summary>
        public void remove_ItemEditingChange(_DTList7Events_ItemEditingChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_ItemEditingChangeDelegate != null) 
                                        && helper.m_ItemEditingChangeDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OLEStartDrag handler. When this is the first add on the provider, it does
        /// the lazy setup for every event; afterwards, adds for any other event reuse the same
        /// connection point and list without calling Init.
        /// </summary>
        public void add_OLEStartDrag(_DTList7Events_OLEStartDragEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLEStartDragDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OLEStartDrag handler. Example with no match: count 2, and neither helper
        /// holds this handler. Index runs 0 then 1, the loop ends at index 2, and the list, the
        /// cookies and the connection point are unchanged.
        /// </summary>
        public void remove_OLEStartDrag(_DTList7Events_OLEStartDragEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_OLEStartDragDelegate != null) 
                                        && helper.m_OLEStartDragDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds an OLECompleteDrag handler. Advise receives the helper itself, so under the
        /// connection-point protocol the source keeps a reference to that helper until the matching
        /// Unadvise.
        /// </summary>
        public void add_OLECompleteDrag(_DTList7Events_OLECompleteDragEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLECompleteDragDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one OLECompleteDrag subscription. The first helper whose OLECompleteDrag slot is
        /// set and equal to the handler is removed from the list and then unadvised with its
        /// cookie; no further helpers are examined after that.
        /// </summary>
        public void remove_OLECompleteDrag(_DTList7Events_OLECompleteDragEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_OLECompleteDragDelegate != null) 
                                        && helper.m_OLECompleteDragDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OLEGiveFeedback handler. The lock is taken with Monitor.Enter on this and
        /// released in finally. Monitor locks are reentrant for the owning thread, so a thread
        /// already holding the lock can call another add or remove without blocking.
        /// </summary>
        public void add_OLEGiveFeedback(_DTList7Events_OLEGiveFeedbackEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLEGiveFeedbackDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OLEGiveFeedback handler. The teardown branch runs only when count was
        /// exactly 1, since the loop is not entered for 0 and count &gt; 1 breaks out before the
        /// teardown is reached.
        /// </summary>
        public void remove_OLEGiveFeedback(_DTList7Events_OLEGiveFeedbackEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_OLEGiveFeedbackDelegate != null) 
                                        && helper.m_OLEGiveFeedbackDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds an OLESetData handler. If the container passed to the constructor was null, the
        /// first add reaches Init and fails when calling FindConnectionPoint on a null reference,
        /// with nothing stored.
        /// </summary>
        public void add_OLESetData(_DTList7Events_OLESetDataEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLESetDataDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first OLESetData helper equal to the handler. Only the OLESetData slot is
        /// compared, so passing a handler that was added for another event finds nothing here.
        /// </summary>
        public void remove_OLESetData(_DTList7Events_OLESetDataEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_OLESetDataDelegate != null) 
                                        && helper.m_OLESetDataDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an ItemActivate handler. Since the last Init, the list size equals the number
        /// of successful adds for all events minus the removes that found a match.
        /// </summary>
        public void add_ItemActivate(_DTList7Events_ItemActivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_ItemActivateDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an ItemActivate handler. Example: list [A(KeyDown), B(ItemActivate=h)],
        /// count 2. Index 0 fails the check, index 1 matches, B is removed and unadvised, count
        /// &gt; 1 breaks, and A keeps the connection point alive.
        /// </summary>
        public void remove_ItemActivate(_DTList7Events_ItemActivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_ItemActivateDelegate != null) 
                                        && helper.m_ItemActivateDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds an ItemDeactivate handler. After a full teardown the connection point is null
        /// again, so this call runs Init, which asks the container for the connection point anew
        /// and starts a new empty list.
        /// </summary>
        public void add_ItemDeactivate(_DTList7Events_ItemDeactivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_ItemDeactivateDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one ItemDeactivate subscription. Repeated calls with the same handler each
        /// remove one matching helper until none is left. After that, further calls either scan the
        /// list without change or return at once if the list is null.
        /// </summary>
        public void remove_ItemDeactivate(_DTList7Events_ItemDeactivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_ItemDeactivateDelegate != null) 
                                        && helper.m_ItemDeactivateDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GridCellActivate handler. Init runs before the helper is created, so if
        /// Init fails there is no helper and no Advise.
        /// </summary>
        public void add_GridCellActivate(_DTList7Events_GridCellActivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GridCellActivateDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes a GridCellActivate handler. Equals is called on the stored delegate with
        /// the handler as its argument, so a null handler gives false for every helper and the call
        /// changes nothing.
        /// </summary>
        public void remove_GridCellActivate(_DTList7Events_GridCellActivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GridCellActivateDelegate != null) 
                                        && helper.m_GridCellActivateDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a GridCellDeactivate handler by advising a new helper and recording its cookie. The
        /// list is an untyped ArrayList whose entries the remove methods cast back to the helper
        /// type, so it must hold only helpers.
        /// </summary>
        public void add_GridCellDeactivate(_DTList7Events_GridCellDeactivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GridCellDeactivateDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first GridCellDeactivate helper whose handler equals the argument. Example
        /// where it is the only subscription: count 1 and index 0 matches. After RemoveAt and
        /// Unadvise, the connection point is released and both fields are nulled, so remove calls
        /// for any event now return at the null-list check.
        /// </summary>
        public void remove_GridCellDeactivate(_DTList7Events_GridCellDeactivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GridCellDeactivateDelegate != null) 
                                        && helper.m_GridCellDeactivateDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GridRowActivate handler. Add tests the connection point, not the list, to
        /// decide whether Init is needed; Init sets both, and the teardown branch of the remove
        /// methods clears both together.
        /// </summary>
        public void add_GridRowActivate(_DTList7Events_GridRowActivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GridRowActivateDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes a GridRowActivate handler. Remove tests the list rather than the connection
        /// point for null. Since the two are cleared together, a null list means the point is null
        /// too.
        /// </summary>
        public void remove_GridRowActivate(_DTList7Events_GridRowActivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GridRowActivateDelegate != null) 
                                        && helper.m_GridRowActivateDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a GridRowDeactivate handler. Order of state changes on a new provider: the point
        /// and list start null; Init sets the point and an empty list; Advise returns a cookie c;
        /// the helper gets c and then the handler; the list becomes [helper].
        /// </summary>
        public void add_GridRowDeactivate(_DTList7Events_GridRowDeactivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GridRowDeactivateDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one GridRowDeactivate subscription. With two helpers for GridRowDeactivate
        /// holding different handlers h1 and h2, removing h2 skips index 0 because h1 does not
        /// equal h2, then removes index 1.
        /// </summary>
        public void remove_GridRowDeactivate(_DTList7Events_GridRowDeactivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GridRowDeactivateDelegate != null) 
                                        && helper.m_GridRowDeactivateDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a DragOverEx handler. Nothing here compares the handler with existing
        /// helpers, so an add costs only Init when needed, Advise and the append. A removal costs
        /// more the more helpers sit ahead of the match.
        /// </summary>
        public void add_DragOverEx(_DTList7Events_DragOverExEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_DragOverExDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes a DragOverEx handler by searching the shared list from the front and
        /// testing only the DragOverEx slot. When the match was the only helper, the connection
        /// point is released as well as the sink unadvised.
        /// </summary>
        public void remove_DragOverEx(_DTList7Events_DragOverExEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_DragOverExDelegate != null) 
                                        && helper.m_DragOverExDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a DragDropEx handler. The finally block pairs with the Enter above it; Enter sits
        /// before the try, so if Enter itself fails, no Exit is attempted.
        /// </summary>
        public void add_DragDropEx(_DTList7Events_DragDropExEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_DragDropExDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first DragDropEx helper that matches the handler. Example: list
        /// [A(DragDropEx=h), B(MouseUp=m), C(DragDropEx=h)], count 3. A matches first and is
        /// removed, leaving [B, C], and C stays subscribed with h until another remove.
        /// </summary>
        public void remove_DragDropEx(_DTList7Events_DragDropExEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_DragDropExDelegate != null) 
                                        && helper.m_DragDropExDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GridColumnTitleClick handler. The lock spans the whole method body, so a
        /// concurrent remove for any event sees the list either before or after this helper is
        /// appended, never in between.
        /// </summary>
        public void add_GridColumnTitleClick(_DTList7Events_GridColumnTitleClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GridColumnTitleClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes a GridColumnTitleClick handler. When a match is found but it was not the
        /// only helper, only this subscription's cookie is unadvised; the shared connection point
        /// and the other helpers' cookies stay as they are.
        /// </summary>
        public void remove_GridColumnTitleClick(_DTList7Events_GridColumnTitleClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GridColumnTitleClickDelegate != null) 
                                        && helper.m_GridColumnTitleClickDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a GridRowTitleClick handler. The cookie local is overwritten by Advise through the
        /// out parameter, so its starting value of 0 is never stored on the helper.
        /// </summary>
        public void add_GridRowTitleClick(_DTList7Events_GridRowTitleClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GridRowTitleClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one GridRowTitleClick subscription. Passing a handler that was added for
        /// GridColumnTitleClick instead does nothing here, because only the GridRowTitleClick slot
        /// is compared.
        /// </summary>
        public void remove_GridRowTitleClick(_DTList7Events_GridRowTitleClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GridRowTitleClickDelegate != null) 
                                        && helper.m_GridRowTitleClickDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GridCornerTitleClick handler. Sinks for this event share the connection
        /// point with every other event, so the helper count that decides teardown includes
        /// subscriptions of all events, not only this one.
        /// </summary>
        public void add_GridCornerTitleClick(_DTList7Events_GridCornerTitleClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GridCornerTitleClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes a GridCornerTitleClick handler. Example: count 2 with
        /// [A(GridCornerTitleClick=h), B(GridCornerTitleClick=h)]. A is removed and, since 2 &gt;
        /// 1, the loop breaks. A later remove with count 1 removes B and releases the point.
        /// </summary>
        public void remove_GridCornerTitleClick(_DTList7Events_GridCornerTitleClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GridCornerTitleClickDelegate != null) 
                                        && helper.m_GridCornerTitleClickDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a MouseDown handler. Subscriptions are not merged, so n MouseDown handlers mean n
        /// sinks registered with the source, each unadvised separately by its own remove call.
        /// </summary>
        public void add_MouseDown(_DTList7Events_MouseDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MouseDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first MouseDown helper equal to the handler, then unadvises it. The search
        /// uses delegate equality, so a different delegate instance that wraps the same method on
        /// the same target still finds the subscription.
        /// </summary>
        public void remove_MouseDown(_DTList7Events_MouseDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_MouseDownDelegate != null) 
                                        && helper.m_MouseDownDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a MouseMove handler. The helper joins the list only after its cookie and
        /// handler are set, so any helper a remove method finds already carries the cookie that
        /// Unadvise needs.
        /// </summary>
        public void add_MouseMove(_DTList7Events_MouseMoveEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MouseMoveDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes a MouseMove handler. Example with an unknown handler and one helper: count
        /// 1, index 0 does not match, index becomes 1 and the loop ends. The single helper and the
        /// connection point remain, since teardown only follows a match.
        /// </summary>
        public void remove_MouseMove(_DTList7Events_MouseMoveEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_MouseMoveDelegate != null) 
                                        && helper.m_MouseMoveDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a MouseUp handler. On a provider whose last helper was just removed, this call runs
        /// Init again, and the new connection point reference comes from a fresh
        /// FindConnectionPoint call on the stored container.
        /// </summary>
        public void add_MouseUp(_DTList7Events_MouseUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MouseUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one MouseUp subscription. In the teardown branch, ReleaseComObject drops the
        /// wrapper's reference count at once, so the point is not held until garbage collection
        /// after the last helper goes.
        /// </summary>
        public void remove_MouseUp(_DTList7Events_MouseUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_MouseUpDelegate != null) 
                                        && helper.m_MouseUpDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a KeyDown handler. Inside the lock the steps run in a fixed order: ensure the
        /// connection point, create the helper, Advise, store the cookie, store the handler,
        /// append. Moving the append before Advise would list a helper that has no cookie yet.
        /// </summary>
        public void add_KeyDown(_DTList7Events_KeyDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_KeyDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes a KeyDown handler. Example: list [A(KeyPress=k), B(KeyDown=h)], count 2.
        /// A's KeyDown slot fails the check, index 1 matches, B is removed, and A stays with the
        /// point kept.
        /// </summary>
        public void remove_KeyDown(_DTList7Events_KeyDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_KeyDownDelegate != null) 
                                        && helper.m_KeyDownDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a KeyPress handler. Helpers for keyboard events share one list with those for
        /// mouse, drag and editing events, and this method sets only the new helper's KeyPress
        /// slot.
        /// </summary>
        public void add_KeyPress(_DTList7Events_KeyPressEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_KeyPressDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the earliest KeyPress helper with an equal handler and unadvises it. If nothing
        /// matches after count iterations, the method returns with the list unchanged and no COM
        /// call made.
        /// </summary>
        public void remove_KeyPress(_DTList7Events_KeyPressEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_KeyPressDelegate != null) 
                                        && helper.m_KeyPressDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a KeyUp handler. If Advise throws, the exception leaves this method after
        /// Exit has run, and the helper built above is dropped without being listed.
        /// </summary>
        public void add_KeyUp(_DTList7Events_KeyUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_KeyUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes a KeyUp handler. The check count &gt; 1 uses the size before RemoveAt. With
        /// count 2, one helper remains afterwards and the point stays; with count 1, none remains
        /// and the point is released.
        /// </summary>
        public void remove_KeyUp(_DTList7Events_KeyUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_KeyUpDelegate != null) 
                                        && helper.m_KeyUpDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a PictureClick handler. The provider keeps the handler only on its helper, so the
        /// helper list is its only record of which handlers are subscribed.
        /// </summary>
        public void add_PictureClick(_DTList7Events_PictureClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_PictureClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one PictureClick subscription. Example of repeated removal: h added three times
        /// gives count 3. The first call removes index 0 (3 &gt; 1), the second removes the new
        /// index 0 (2 &gt; 1), and the third finds count 1 and tears down.
        /// </summary>
        public void remove_PictureClick(_DTList7Events_PictureClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_PictureClickDelegate != null) 
                                        && helper.m_PictureClickDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a PictureDblClick handler. A provider that was torn down and then receives
        /// this add behaves like a new one: Init looks up the point again and the list starts
        /// empty.
        /// </summary>
        public void add_PictureDblClick(_DTList7Events_PictureDblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_PictureDblClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes a PictureDblClick handler. Between RemoveAt and Unadvise, only the local
        /// variable holds the helper, which keeps its cookie available after it has left the list.
        /// </summary>
        public void remove_PictureDblClick(_DTList7Events_PictureDblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_PictureDblClickDelegate != null) 
                                        && helper.m_PictureDblClickDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a Click handler. The lock object is the provider itself, so two providers built
        /// over different containers lock separately and do not block each other's adds.
        /// </summary>
        public void add_Click(_DTList7Events_ClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_ClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first Click helper with an equal handler. Example: list [A(DblClick=d),
        /// B(Click=h)]. Calling remove_Click(d) matches nothing, because A's Click slot fails the
        /// check and B's Click slot holds h, not d.
        /// </summary>
        public void remove_Click(_DTList7Events_ClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_ClickDelegate != null) 
                                        && helper.m_ClickDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a DblClick handler. The handler goes into the helper's DblClick slot only, so
        /// a helper serves one event, and handlers for Click and DblClick need two adds and two
        /// helpers.
        /// </summary>
        public void add_DblClick(_DTList7Events_DblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_DblClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes a DblClick handler. The do-while is guarded by 0 &lt; count, so each
        /// iteration reads a valid index from 0 to count - 1 until it finds a match or reaches the
        /// end.
        /// </summary>
        public void remove_DblClick(_DTList7Events_DblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_DblClickDelegate != null) 
                                        && helper.m_DblClickDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds an HScroll handler. The cookie returned by Advise is stored as an int on the
        /// helper, and the remove methods pass it back to Unadvise unchanged.
        /// </summary>
        public void add_HScroll(_DTList7Events_HScrollEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_HScrollDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one HScroll subscription. When the list holds helpers only for other events,
        /// each HScroll slot fails the check, index reaches count, and the call ends with nothing
        /// unadvised.
        /// </summary>
        public void remove_HScroll(_DTList7Events_HScrollEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_HScrollDelegate != null) 
                                        && helper.m_HScrollDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a VScroll handler. Subscribing both HScroll and VScroll gives two helpers on
        /// the one connection point; removing either one leaves the other and the point in place,
        /// since count was 2.
        /// </summary>
        public void add_VScroll(_DTList7Events_VScrollEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_VScrollDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes a VScroll handler. After the teardown branch both fields are null, so a
        /// second remove_VScroll with the same handler returns at the null-list check instead of
        /// scanning.
        /// </summary>
        public void remove_VScroll(_DTList7Events_VScrollEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_VScrollDelegate != null) 
                                        && helper.m_VScrollDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds an AfterEditing handler. The null test on the connection point is the only gate for
        /// Init, so once Init has succeeded, no later add repeats the lookup until a teardown.
        /// </summary>
        public void add_AfterEditing(_DTList7Events_AfterEditingEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_AfterEditingDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first AfterEditing helper whose handler matches. Example: count 3 with
        /// [A(AfterEditing=h), B, C]. A is removed and unadvised, and because count is 3 the loop
        /// breaks, leaving [B, C] holding the connection point.
        /// </summary>
        public void remove_AfterEditing(_DTList7Events_AfterEditingEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_AfterEditingDelegate != null) 
                                        && helper.m_AfterEditingDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an EditingKeyDown handler. This event and GridCellEditingKeyDown use separate
        /// slots on the helper, so a handler subscribed to one is not found by the other's remove
        /// method.
        /// </summary>
        public void add_EditingKeyDown(_DTList7Events_EditingKeyDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_EditingKeyDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an EditingKeyDown handler. The method returns nothing and raises nothing
        /// for an unknown handler, so the caller cannot tell from the call whether a subscription
        /// was found.
        /// </summary>
        public void remove_EditingKeyDown(_DTList7Events_EditingKeyDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_EditingKeyDownDelegate != null) 
                                        && helper.m_EditingKeyDownDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds an EditingKeyPress handler. The add takes effect only if Advise succeeds, and on
        /// success the list count rises by exactly one.
        /// </summary>
        public void add_EditingKeyPress(_DTList7Events_EditingKeyPressEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_EditingKeyPressDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one EditingKeyPress subscription. If the source throws from Unadvise, the helper
        /// is already out of the list, the teardown lines for the last helper are skipped, and
        /// finally still releases the lock.
        /// </summary>
        public void remove_EditingKeyPress(_DTList7Events_EditingKeyPressEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_EditingKeyPressDelegate != null) 
                                        && helper.m_EditingKeyPressDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an EditingKeyUp handler. Example starting from one Click helper: the point is
        /// non-null so Init is skipped, Advise returns a new cookie, and the list becomes [Click
        /// helper, EditingKeyUp helper].
        /// </summary>
        public void add_EditingKeyUp(_DTList7Events_EditingKeyUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_EditingKeyUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an EditingKeyUp handler by searching the list in order. The first helper
        /// whose EditingKeyUp slot is set and equal to the handler is removed and its cookie
        /// unadvised, and only if it was the only helper is the connection point released.
        /// </summary>
        public void remove_EditingKeyUp(_DTList7Events_EditingKeyUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_EditingKeyUpDelegate != null) 
                                        && helper.m_EditingKeyUpDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a Collapse handler. No test is made on the handler before Advise, so even a null
        /// handler costs one sink and one cookie on the source.
        /// </summary>
        public void add_Collapse(_DTList7Events_CollapseEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_CollapseDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one Collapse subscription. Example with Collapse and Expand each added once:
        /// remove_Collapse finds the Collapse helper, count 2 keeps the point, and the Expand
        /// helper alone remains until its own removal triggers teardown.
        /// </summary>
        public void remove_Collapse(_DTList7Events_CollapseEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_CollapseDelegate != null) 
                                        && helper.m_CollapseDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an Expand handler. Because adds and removes for all events serialize on one
        /// lock, a slow Advise on the source delays every other subscription change on this
        /// provider.
        /// </summary>
        public void add_Expand(_DTList7Events_ExpandEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_ExpandDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an Expand handler. When the match is at the last index, the loop has
        /// already stepped over each earlier helper, and the removal then follows the same path as
        /// at any other position.
        /// </summary>
        public void remove_Expand(_DTList7Events_ExpandEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_ExpandDelegate != null) 
                                        && helper.m_ExpandDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a MarkClick handler on a new helper. The list keeps the helper reachable from
        /// managed code, and its cookie is what a later remove_MarkClick needs to end the
        /// connection.
        /// </summary>
        public void add_MarkClick(_DTList7Events_MarkClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MarkClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the earliest MarkClick helper holding an equal handler. Example: count 1 with
        /// only a MarkDblClick helper. Its MarkClick slot fails the check, so the call ends without
        /// releasing the point.
        /// </summary>
        public void remove_MarkClick(_DTList7Events_MarkClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_MarkClickDelegate != null) 
                                        && helper.m_MarkClickDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a MarkDblClick handler. Like the other adds, it uses the connection point
        /// reference held in the field, and Init is skipped whenever that field is non-null.
        /// </summary>
        public void add_MarkDblClick(_DTList7Events_MarkDblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MarkDblClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes a MarkDblClick handler. Teardown sets m_aEventSinkHelpers to null rather
        /// than leaving an empty list, and that null is what later remove calls check first.
        /// </summary>
        public void remove_MarkDblClick(_DTList7Events_MarkDblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_MarkDblClickDelegate != null) 
                                        && helper.m_MarkDblClickDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a PlusMinusClick handler. The instance lock is held while Advise calls out to the
        /// COM source, so code the source runs during that call on the same thread can re-enter add
        /// or remove without blocking.
        /// </summary>
        public void add_PlusMinusClick(_DTList7Events_PlusMinusClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_PlusMinusClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one PlusMinusClick subscription. Example: list [A(PlusMinusClick=h)] and the
        /// call passes a different delegate g. Index 0 fails Equals, the loop ends, and A stays
        /// advised.
        /// </summary>
        public void remove_PlusMinusClick(_DTList7Events_PlusMinusClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_PlusMinusClickDelegate != null) 
                                        && helper.m_PlusMinusClickDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a PlusMinusDblClick handler. Each successful call leaves exactly one more
        /// helper in the list and one more connection registered on the source, paired through the
        /// stored cookie.
        /// </summary>
        public void add_PlusMinusDblClick(_DTList7Events_PlusMinusDblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_PlusMinusDblClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes a PlusMinusDblClick handler. RemoveAt shifts later helpers down by one,
        /// which does not matter here because the loop breaks before reading another index.
        /// </summary>
        public void remove_PlusMinusDblClick(_DTList7Events_PlusMinusDblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_PlusMinusDblClickDelegate != null) 
                                        && helper.m_PlusMinusDblClickDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a RequestEditing handler. The add path never shrinks or clears the list; only the
        /// remove methods take helpers out or set the list to null.
        /// </summary>
        public void add_RequestEditing(_DTList7Events_RequestEditingEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_RequestEditingDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first RequestEditing helper equal to the handler. Example: count 2 with
        /// [A(GridCellRequestEditing=h), B(RequestEditing=h)]. A is passed over because only the
        /// RequestEditing slot is compared, and B is removed.
        /// </summary>
        public void remove_RequestEditing(_DTList7Events_RequestEditingEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_RequestEditingDelegate != null) 
                                        && helper.m_RequestEditingDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GridCellClick handler. The body is wrapped in try/finally after Enter, so
        /// the lock is released both on the normal path and when any step inside throws.
        /// </summary>
        public void add_GridCellClick(_DTList7Events_GridCellClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GridCellClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes a GridCellClick handler. Example: one GridCellClick helper and two others,
        /// count 3. Removing it leaves two helpers, and the point stays until the last of those is
        /// removed through its own event's remove method.
        /// </summary>
        public void remove_GridCellClick(_DTList7Events_GridCellClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GridCellClickDelegate != null) 
                                        && helper.m_GridCellClickDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds an ItemClick handler. Example after a teardown: both fields are null, Init gets the
        /// point and an empty list, and this helper becomes the first entry with a new cookie.
        /// </summary>
        public void add_ItemClick(_DTList7Events_ItemClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_ItemClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one ItemClick subscription. The list reference is read under the lock, so
        /// another thread's remove cannot tear down and null it between the null check and the
        /// loop.
        /// </summary>
        public void remove_ItemClick(_DTList7Events_ItemClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_ItemClickDelegate != null) 
                                        && helper.m_ItemClickDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an ItemQueryData handler. The helper's cookie and handler are written before
        /// it is appended, and no code in this provider writes them again afterwards.
        /// </summary>
        public void add_ItemQueryData(_DTList7Events_ItemQueryDataEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_ItemQueryDataDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an ItemQueryData handler. The cost grows with the helpers ahead of the
        /// match: with the match at index k, k helpers are tested and skipped before the removal.
        /// </summary>
        public void remove_ItemQueryData(_DTList7Events_ItemQueryDataEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_ItemQueryDataDelegate != null) 
                                        && helper.m_ItemQueryDataDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds an OLEDragDrop handler. A provider used for several drag events at once, such as
        /// OLEDragDrop and OLEDragOver, holds one helper per subscription on the single connection
        /// point.
        /// </summary>
        public void add_OLEDragDrop(_DTList7Events_OLEDragDropEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLEDragDropDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the earliest OLEDragDrop helper equal to the handler. Example: count 2 with
        /// [A(OLEDragOver=o), B(OLEDragDrop=h)]. A fails the OLEDragDrop check, B is removed and
        /// unadvised, and A keeps the point alive.
        /// </summary>
        public void remove_OLEDragDrop(_DTList7Events_OLEDragDropEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_OLEDragDropDelegate != null) 
                                        && helper.m_OLEDragDropDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OLEDragOver handler. The connection point field is read inside the lock
        /// both for the null test and for Advise, so the two reads see the same reference.
        /// </summary>
        public void add_OLEDragOver(_DTList7Events_OLEDragOverEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OLEDragOverDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OLEDragOver handler. The teardown branch releases only the connection
        /// point; the removed helper is simply no longer referenced from the list after Unadvise.
        /// </summary>
        public void remove_OLEDragOver(_DTList7Events_OLEDragOverEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_OLEDragOverDelegate != null) 
                                        && helper.m_OLEDragOverDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a GridCellDblClick handler. Subscribing GridCellClick and GridCellDblClick with
        /// handlers for the same method creates two helpers, and each remove method sees only its
        /// own slot.
        /// </summary>
        public void add_GridCellDblClick(_DTList7Events_GridCellDblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GridCellDblClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one GridCellDblClick subscription. Example: count 1 with [A(GridCellDblClick=h)]
        /// and a remove with h. A is removed, Unadvise gets A's cookie, count is not &gt; 1, the
        /// point is released and both fields become null.
        /// </summary>
        public void remove_GridCellDblClick(_DTList7Events_GridCellDblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GridCellDblClickDelegate != null) 
                                        && helper.m_GridCellDblClickDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an ItemDblClick handler. The new helper is separate from any ItemClick
        /// helpers, so removing an ItemClick handler does not affect this subscription.
        /// </summary>
        public void add_ItemDblClick(_DTList7Events_ItemDblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_ItemDblClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an ItemDblClick handler. No second pass is made after a removal, so a
        /// handler that appears in two ItemDblClick helpers keeps one subscription after a single
        /// call.
        /// </summary>
        public void remove_ItemDblClick(_DTList7Events_ItemDblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_ItemDblClickDelegate != null) 
                                        && helper.m_ItemDblClickDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a BeginPage handler. BeginPage and EndPage subscriptions use separate helpers; if
        /// both are added, the list holds both and the point stays until both are removed.
        /// </summary>
        public void add_BeginPage(_DTList7Events_BeginPageEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_BeginPageDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first BeginPage helper equal to the handler. Example: count 2 with
        /// [A(BeginPage=h), B(EndPage=e)]. A is removed, count &gt; 1 breaks, and B keeps the
        /// connection point.
        /// </summary>
        public void remove_BeginPage(_DTList7Events_BeginPageEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_BeginPageDelegate != null) 
                                        && helper.m_BeginPageDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an EndPage handler. It runs Init first if no connection point is held, then
        /// advises a new helper and appends it with its cookie.
        /// </summary>
        public void add_EndPage(_DTList7Events_EndPageEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DTList7Events_SinkHelper helper = new _DTList7Events_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_EndPageDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an EndPage handler. Continuing the BeginPage example: count 1 with
        /// [B(EndPage=e)]. B matches and is removed and unadvised, and since count is 1 the point
        /// is released and the provider returns to its unsubscribed state.
        /// </summary>
        public void remove_EndPage(_DTList7Events_EndPageEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count)) {
                        do {
                            _DTList7Events_SinkHelper helper = ((_DTList7Events_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_EndPageDelegate != null) 
                                        && helper.m_EndPageDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Stores the container cast to IConnectionPointContainer and does nothing else, leaving
        /// the connection point lookup until the first add. A container that does not support that
        /// interface fails here with an invalid cast, while a null container is stored and only
        /// fails at the first add.
        /// </summary>
        public _DTList7Events_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Tells the garbage collector not to call the finalizer; the class declares none, so
        /// there is no cleanup of its own to run.
        /// </summary>
        public void Dispose() {
            // Connections made by the add methods are left in place here; each one ends only
            // through the matching remove call.
            System.GC.SuppressFinalize(this);
        }
    }
}
