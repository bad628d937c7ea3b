/*
 * Connects COM connection-point events from several controls to .NET event handlers. Each event
 * provider wraps a source object cast to IConnectionPointContainer. The first handler added calls
 * FindConnectionPoint to look up the connection point and creates a list of sink helpers. Every
 * add creates a new sink helper, registers it with Advise, stores the returned cookie and that one
 * handler, and keeps the helper in a list shared by all of the provider's events. The source then
 * calls the helper's methods, which forward to the stored handler when it is set. Remove finds the
 * first helper holding an equal handler and unadvises its cookie; when the list empties, it
 * releases the connection point, so the next add connects again.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
namespace ansurView
{
    internal sealed partial class __XSplitterH_EventProvider : __XSplitterH_Event, IDisposable
    {
        /// <summary>
        /// Source object passed to the constructor. Only Init reads it, to find the connection
        /// point for this provider's event interface.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Sink helpers for every event of this provider, kept in one list whichever event they
        /// serve. It is null until the first add and is set back to null when the last helper is
        /// removed.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Connection point found by Init. Null means it was never connected, or it was released
        /// after the last removal; the add accessors test this null to decide whether to call Init.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Looks up the connection point and starts an empty helper list. It is called only from
        /// add accessors while the lock is held, both on the first add and on the first add after a
        /// full teardown.
        /// </summary>
        private void Init()
        {
            IConnectionPoint connectionPoint = null;
            // Interface id of the outgoing event interface that FindConnectionPoint is asked for.
            // The container matches it against the connection points it exposes.
            Guid guid = new Guid(new byte[]
            {
                249,
                175,
                228,
                67,
                204,
                84,
                108,
                79,
                148,
                243,
                233,
                193,
                141,
                150,
                177,
                89
            });
            // A failing HRESULT from FindConnectionPoint surfaces here as an exception. In that
            // case m_ConnectionPoint stays null and no list is created, so the add that called
            // Init fails too.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref guid, out connectionPoint);
            this.m_ConnectionPoint = connectionPoint;
            // A new list is created on every Init, so helpers from before a teardown are never
            // mixed with helpers advised on the new connection point.
            this.m_aEventSinkHelpers = new ArrayList();
        }
        /// <summary>
        /// Each handler added gets its own sink helper and cookie. Adding the same handler twice
        /// advises twice, so it takes two removals to detach both.
        /// </summary>
        public event __XSplitterH_SizeControlsEventHandler SizeControls
        {
            add
            {
                // Locks the provider instance, so adds and removes for every event of this
                // provider, and the Init they trigger, run one at a time.
                lock (this)
                {
                    // Lazy connect, which happens on the first add or on the first add after the
                    // last handler was removed.
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    int cookie = 0;
                    __XSplitterH_SinkHelper sinkHelper = new __XSplitterH_SinkHelper();
                    // Advise registers the helper with the source and returns the cookie that
                    // Unadvise needs later. The handler is stored only after Advise returns, so a
                    // callback that arrives in between finds a null delegate and is ignored. If
                    // Advise throws, the helper never reaches the list.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_SizeControlsDelegate = value;
                    // The list entry lets remove find the helper by its handler and keeps the
                    // helper referenced while it is advised.
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    // A null list means nothing is subscribed, either never connected or already
                    // torn down, so removing does nothing.
                    if (this.m_aEventSinkHelpers != null)
                    {
                        // count is read before RemoveAt, so the later count <= 1 test means the
                        // list held exactly one helper and is now empty.
                        int count = this.m_aEventSinkHelpers.Count;
                        int index = 0;
                        if (0 < count)
                        {
                            __XSplitterH_SinkHelper sinkHelper;
                            while (true)
                            {
                                sinkHelper = (__XSplitterH_SinkHelper)this.m_aEventSinkHelpers[index];
                                // Delegate equality matches a handler built from the same method
                                // and target. The first matching helper in list order is the one
                                // removed.
                                if (sinkHelper.m_SizeControlsDelegate != null && sinkHelper.m_SizeControlsDelegate.Equals(value))
                                {
                                    break;
                                }
                                index++;
                                if (index >= count)
                                {
                                    // No helper holds this handler, so the method returns without
                                    // unadvising or changing state.
                                    return;
                                }
                            }
                            // The helper leaves the list before Unadvise runs. If Unadvise throws,
                            // the helper is already gone from the list, but the connection point
                            // is kept.
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // Example: with one SizeControls handler, count is 1, so removing it
                            // releases the connection point. With two handlers, count is 2 and the
                            // connection stays for the one that remains.
                            if (count <= 1)
                            {
                                // Drops the runtime wrapper's reference to the connection point.
                                // Nulling both fields makes the next add run Init and call
                                // FindConnectionPoint again.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// The cast happens at construction, so a container that does not implement
        /// IConnectionPointContainer throws InvalidCastException here rather than on the first
        /// subscription. No connection is made until a handler is added.
        /// </summary>
        public __XSplitterH_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)container;
        }
        /// <summary>
        /// Only suppresses finalization. Advised sinks are detached through the remove accessors,
        /// not here.
        /// </summary>
        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }
    }
    /// <summary>
    /// Sink object for the ProgressSphere source. It declares only the cookie field and holds no
    /// handler delegates.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __XProgressSphere_SinkHelper : __XProgressSphere
    {
        /// <summary>
        /// Cookie returned by Advise for this sink. It is zero until set.
        /// </summary>
        public int m_dwCookie;
        internal __XProgressSphere_SinkHelper()
        {
            this.m_dwCookie = 0;
        }
    }
    internal sealed partial class __XProgressSphere_EventProvider : __XProgressSphere_Event, IDisposable
    {
        /// <summary>
        /// Container cast in the constructor below. Init reads it to find the ProgressSphere
        /// connection point.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Helper list, created by Init and null before that.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;

        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Same lazy lookup as the other providers, using this provider's own interface id.
        /// </summary>
        private void Init()
        {
            IConnectionPoint connectionPoint = null;
            // Interface id passed to FindConnectionPoint for the ProgressSphere event interface.
            Guid guid = new Guid(new byte[]
            {
                120,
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
                216
            });
            // A failure here throws, and m_ConnectionPoint stays null.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref guid, out connectionPoint);
            this.m_ConnectionPoint = connectionPoint;
            this.m_aEventSinkHelpers = new ArrayList();
        }
        /// <summary>
        /// An invalid container fails the cast at construction.
        /// </summary>
        public __XProgressSphere_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)container;
        }
        /// <summary>
        /// Only suppresses finalization.
        /// </summary>
        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }
    }
    /// <summary>
    /// Receives ElementSetup callbacks from the source. Each instance is created by one add
    /// accessor and has only that event's delegate set, so calls for the other two events return
    /// without effect.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __XElementSetup_SinkHelper : __XElementSetup
    {
        /// <summary>
        /// Set only by the ElementNameChange add accessor. Remove matches against it.
        /// </summary>
        public __XElementSetup_ElementNameChangeEventHandler m_ElementNameChangeDelegate;
        /// <summary>
        /// Set only by the Change add accessor.
        /// </summary>
        public __XElementSetup_ChangeEventHandler m_ChangeDelegate;
        /// <summary>
        /// Set only by the ShortCutKey add accessor.
        /// </summary>
        public __XElementSetup_ShortCutKeyEventHandler m_ShortCutKeyDelegate;
        /// <summary>
        /// Cookie from Advise, which Unadvise needs when the handler is removed.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// pbstrName is passed by reference, so a handler that assigns a new name changes the value
        /// this method hands back to its caller.
        /// </summary>
        public void ElementNameChange(ref string pbstrName)
        {
            // This helper serves another event, or its handler is not stored yet, so the callback
            // is dropped.
            if (this.m_ElementNameChangeDelegate == null)
            {
                return;
            }
            this.m_ElementNameChangeDelegate(ref pbstrName);
        }
        /// <summary>
        /// Forwards a parameterless notification to the Change handler when one is stored.
        /// </summary>
        public void Change()
        {
            if (this.m_ChangeDelegate == null)
            {
                return;
            }
            this.m_ChangeDelegate();
        }
        /// <summary>
        /// Passes the key code and shift state through unchanged to the stored handler.
        /// </summary>
        public void ShortCutKey(short keyCode, short shift)
        {
            if (this.m_ShortCutKeyDelegate == null)
            {
                return;
            }
            this.m_ShortCutKeyDelegate(keyCode, shift);
        }
        /// <summary>
        /// Explicit zero and nulls make a new helper forward nothing until an add accessor fills in
        /// one delegate.
        /// </summary>
        internal __XElementSetup_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ElementNameChangeDelegate = null;
            this.m_ChangeDelegate = null;
            this.m_ShortCutKeyDelegate = null;
        }
    }
    internal sealed partial class __XElementSetup_EventProvider : __XElementSetup_Event, IDisposable
    {
        /// <summary>
        /// Source object. Init casts nothing further and calls FindConnectionPoint on it.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// One list shared by the ElementNameChange, Change and ShortCutKey helpers. Its count
        /// decides when the connection point is released.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Shared by all three events, so they advise on the same connection point.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Finds the ElementSetup connection point and starts an empty helper list. Called under
        /// the lock.
        /// </summary>
        private void Init()
        {
            IConnectionPoint connectionPoint = null;
            // Interface id of the ElementSetup outgoing interface, passed to FindConnectionPoint.
            Guid guid = new Guid(new byte[]
            {
                43,
                159,
                96,
                115,
                115,
                132,
                131,
                78,
                182,
                42,
                113,
                0,
                203,
                219,
                56,
                215
            });
            // A failing lookup throws and leaves the provider unconnected.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref guid, out connectionPoint);
            this.m_ConnectionPoint = connectionPoint;
            this.m_aEventSinkHelpers = new ArrayList();
        }
        /// <summary>
        /// Each handler added becomes one sink helper whose only delegate is this event's.
        /// </summary>
        public event __XElementSetup_ElementNameChangeEventHandler ElementNameChange
        {
            add
            {
                lock (this)
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    int cookie = 0;
                    __XElementSetup_SinkHelper sinkHelper = new __XElementSetup_SinkHelper();
                    // Cookie is stored after Advise returns, and the handler after that, so an
                    // early callback finds no delegate.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_ElementNameChangeDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    // Removing from a provider with nothing subscribed does nothing.
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        int index = 0;
                        if (0 < count)
                        {
                            __XElementSetup_SinkHelper sinkHelper;
                            while (true)
                            {
                                sinkHelper = (__XElementSetup_SinkHelper)this.m_aEventSinkHelpers[index];
                                // Helpers made by the Change or ShortCutKey accessors have this
                                // field null and are skipped.
                                if (sinkHelper.m_ElementNameChangeDelegate != null && sinkHelper.m_ElementNameChangeDelegate.Equals(value))
                                {
                                    break;
                                }
                                index++;
                                if (index >= count)
                                {
                                    return;
                                }
                            }
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // count spans all three events. With one ElementNameChange and one
                            // Change handler, count is 2, so removing either keeps the connection;
                            // only the last removal of any kind releases it.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Works like ElementNameChange but stores the handler in the helper's Change delegate.
        /// </summary>
        public event __XElementSetup_ChangeEventHandler Change
        {
            add
            {
                lock (this)
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    int cookie = 0;
                    __XElementSetup_SinkHelper sinkHelper = new __XElementSetup_SinkHelper();
                    // Each Change handler is advised as its own sink and gets its own cookie.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_ChangeDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        int index = 0;
                        if (0 < count)
                        {
                            __XElementSetup_SinkHelper sinkHelper;
                            while (true)
                            {
                                sinkHelper = (__XElementSetup_SinkHelper)this.m_aEventSinkHelpers[index];
                                // Only helpers created for Change match. The first equal handler
                                // found is removed.
                                if (sinkHelper.m_ChangeDelegate != null && sinkHelper.m_ChangeDelegate.Equals(value))
                                {
                                    break;
                                }
                                index++;
                                if (index >= count)
                                {
                                    return;
                                }
                            }
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            // Unadvise uses the cookie saved when this particular helper was
                            // advised.
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // A count of 1 before RemoveAt means this was the last helper for any
                            // ElementSetup event.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Stores the handler in the helper's ShortCutKey delegate, and in no other field.
        /// </summary>
        public event __XElementSetup_ShortCutKeyEventHandler ShortCutKey
        {
            add
            {
                lock (this)
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    int cookie = 0;
                    __XElementSetup_SinkHelper sinkHelper = new __XElementSetup_SinkHelper();
                    // Registers a new sink even if an equal handler is already subscribed.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_ShortCutKeyDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        int index = 0;
                        if (0 < count)
                        {
                            __XElementSetup_SinkHelper sinkHelper;
                            while (true)
                            {
                                sinkHelper = (__XElementSetup_SinkHelper)this.m_aEventSinkHelpers[index];
                                // A handler that was never added, or was already removed, matches
                                // nothing, and the loop returns.
                                if (sinkHelper.m_ShortCutKeyDelegate != null && sinkHelper.m_ShortCutKeyDelegate.Equals(value))
                                {
                                    break;
                                }
                                index++;
                                if (index >= count)
                                {
                                    return;
                                }
                            }
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                // Releases the shared connection point. The next add for any
                                // ElementSetup event calls Init again.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Stores the source cast to IConnectionPointContainer and does not connect yet.
        /// </summary>
        public __XElementSetup_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)container;
        }
        /// <summary>
        /// Only suppresses finalization; advised sinks stay until removed.
        /// </summary>
        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }
    }
    /// <summary>
    /// Receives LimitView callbacks. Each instance carries the delegate of the one event it was
    /// advised for.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __XLimitView_SinkHelper : __XLimitView
    {
        /// <summary>
        /// Set only by the UnitChanged add accessor.
        /// </summary>
        public __XLimitView_UnitChangedEventHandler m_UnitChangedDelegate;
        /// <summary>
        /// Set only by the LimitRemoved add accessor.
        /// </summary>
        public __XLimitView_LimitRemovedEventHandler m_LimitRemovedDelegate;
        /// <summary>
        /// Cookie from Advise, used by Unadvise on removal.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Passes the ILimit sent by the source straight to the handler without checking it.
        /// </summary>
        public void UnitChanged(AnsurTypeLib.ILimit newUnit)
        {
            // No UnitChanged handler on this helper, so the call is ignored.
            if (this.m_UnitChangedDelegate == null)
            {
                return;
            }
            this.m_UnitChangedDelegate(newUnit);
        }
        /// <summary>
        /// Forwards a parameterless notification when a LimitRemoved handler is stored.
        /// </summary>
        public void LimitRemoved()
        {
            if (this.m_LimitRemovedDelegate == null)
            {
                return;
            }
            this.m_LimitRemovedDelegate();
        }
        /// <summary>
        /// A new helper forwards nothing until an add accessor sets one delegate.
        /// </summary>
        internal __XLimitView_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_UnitChangedDelegate = null;
            this.m_LimitRemovedDelegate = null;
        }
    }
    internal sealed partial class __XLimitView_EventProvider : __XLimitView_Event, IDisposable
    {
        /// <summary>
        /// Source object cast in the constructor. Init looks up the LimitView connection point on
        /// it.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Helpers for both UnitChanged and LimitRemoved share this list.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Null until the first add and after the last removal.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Lazy lookup of the LimitView connection point plus a new helper list. Called under the
        /// lock.
        /// </summary>
        private void Init()
        {
            IConnectionPoint connectionPoint = null;
            // Interface id of the LimitView outgoing interface, given to FindConnectionPoint.
            Guid guid = new Guid(new byte[]
            {
                101,
                102,
                236,
                103,
                210,
                41,
                43,
                65,
                152,
                28,
                130,
                243,
                37,
                80,
                81,
                247
            });
            // A failing lookup throws, leaving m_ConnectionPoint null.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref guid, out connectionPoint);
            this.m_ConnectionPoint = connectionPoint;
            this.m_aEventSinkHelpers = new ArrayList();
        }
        /// <summary>
        /// One sink helper per handler added, with only the UnitChanged delegate set.
        /// </summary>
        public event __XLimitView_UnitChangedEventHandler UnitChanged
        {
            add
            {
                lock (this)
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    int cookie = 0;
                    __XLimitView_SinkHelper sinkHelper = new __XLimitView_SinkHelper();
                    // Cookie and handler are stored only after Advise succeeds.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_UnitChangedDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        // Read before RemoveAt so that count <= 1 means the list is now empty.
                        int count = this.m_aEventSinkHelpers.Count;
                        int index = 0;
                        if (0 < count)
                        {
                            __XLimitView_SinkHelper sinkHelper;
                            while (true)
                            {
                                sinkHelper = (__XLimitView_SinkHelper)this.m_aEventSinkHelpers[index];
                                // Skips helpers made for LimitRemoved, whose UnitChanged delegate
                                // is null.
                                if (sinkHelper.m_UnitChangedDelegate != null && sinkHelper.m_UnitChangedDelegate.Equals(value))
                                {
                                    break;
                                }
                                index++;
                                if (index >= count)
                                {
                                    return;
                                }
                            }
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // Example: one UnitChanged and one LimitRemoved handler give a count
                            // of 2, so removing UnitChanged keeps the connection for LimitRemoved.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Stores the handler in the helper's LimitRemoved delegate.
        /// </summary>
        public event __XLimitView_LimitRemovedEventHandler LimitRemoved
        {
            add
            {
                lock (this)
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    int cookie = 0;
                    __XLimitView_SinkHelper sinkHelper = new __XLimitView_SinkHelper();
                    // A duplicate handler is advised again with its own cookie.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_LimitRemovedDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        int index = 0;
                        if (0 < count)
                        {
                            __XLimitView_SinkHelper sinkHelper;
                            while (true)
                            {
                                sinkHelper = (__XLimitView_SinkHelper)this.m_aEventSinkHelpers[index];
                                // The first helper holding an equal LimitRemoved handler is the
                                // one removed.
                                if (sinkHelper.m_LimitRemovedDelegate != null && sinkHelper.m_LimitRemovedDelegate.Equals(value))
                                {
                                    break;
                                }
                                index++;
                                if (index >= count)
                                {
                                    return;
                                }
                            }
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // True only when the removed helper was the last one for either
                            // LimitView event.
                            if (count <= 1)
                            {
                                // Releases the connection point. A later add calls Init and
                                // FindConnectionPoint again.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Casts the container now, so the wrong type fails at construction.
        /// </summary>
        public __XLimitView_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)container;
        }
        /// <summary>
        /// Only suppresses finalization.
        /// </summary>
        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }
    }
    internal sealed partial class __XDDTreeView_EventProvider : __XDDTreeView_Event, IDisposable
    {
        /// <summary>
        /// Source object. Init looks up the DDTreeView connection point on it.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// One list for the NodeDragStart, NodeDragOver, NodeDragDrop and NodeClick helpers.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Shared by all four tree events.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Finds the DDTreeView connection point and starts an empty helper list. Called only under
        /// the lock from an add accessor.
        /// </summary>
        private void Init()
        {
            IConnectionPoint connectionPoint = null;
            // Interface id of the DDTreeView outgoing interface, passed to FindConnectionPoint.
            Guid guid = new Guid(new byte[]
            {
                152,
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
                216
            });
            // A failing lookup throws, so no sink is advised.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref guid, out connectionPoint);
            this.m_ConnectionPoint = connectionPoint;
            this.m_aEventSinkHelpers = new ArrayList();
        }
        /// <summary>
        /// Creates an __XDDTreeView_SinkHelper for each handler and sets only its NodeDragStart
        /// delegate.
        /// </summary>
        public event __XDDTreeView_NodeDragStartEventHandler NodeDragStart
        {
            add
            {
                lock (this)
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    int cookie = 0;
                    __XDDTreeView_SinkHelper sinkHelper = new __XDDTreeView_SinkHelper();
                    // The handler is attached after Advise returns, so callbacks before that find
                    // no delegate.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_NodeDragStartDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        int index = 0;
                        if (0 < count)
                        {
                            __XDDTreeView_SinkHelper sinkHelper;
                            while (true)
                            {
                                sinkHelper = (__XDDTreeView_SinkHelper)this.m_aEventSinkHelpers[index];
                                // Helpers made for the other three tree events have this field
                                // null and are skipped.
                                if (sinkHelper.m_NodeDragStartDelegate != null && sinkHelper.m_NodeDragStartDelegate.Equals(value))
                                {
                                    break;
                                }
                                index++;
                                if (index >= count)
                                {
                                    return;
                                }
                            }
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // count covers all four tree events, so the connection point is
                            // released only when no tree handler of any kind remains.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Stores the handler in the helper's NodeDragOver delegate.
        /// </summary>
        public event __XDDTreeView_NodeDragOverEventHandler NodeDragOver
        {
            add
            {
                lock (this)
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    int cookie = 0;
                    __XDDTreeView_SinkHelper sinkHelper = new __XDDTreeView_SinkHelper();
                    // Each NodeDragOver handler gets its own sink and cookie.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_NodeDragOverDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        int index = 0;
                        if (0 < count)
                        {
                            __XDDTreeView_SinkHelper sinkHelper;
                            while (true)
                            {
                                sinkHelper = (__XDDTreeView_SinkHelper)this.m_aEventSinkHelpers[index];
                                // Only helpers created for NodeDragOver can match.
                                if (sinkHelper.m_NodeDragOverDelegate != null && sinkHelper.m_NodeDragOverDelegate.Equals(value))
                                {
                                    break;
                                }
                                index++;
                                if (index >= count)
                                {
                                    return;
                                }
                            }
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // A count of 1 before removal means this was the last tree-event
                            // helper.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Stores the handler in the helper's NodeDragDrop delegate.
        /// </summary>
        public event __XDDTreeView_NodeDragDropEventHandler NodeDragDrop
        {
            add
            {
                lock (this)
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    int cookie = 0;
                    __XDDTreeView_SinkHelper sinkHelper = new __XDDTreeView_SinkHelper();
                    // Registers a new sink even for a handler that is already subscribed.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_NodeDragDropDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        int index = 0;
                        if (0 < count)
                        {
                            __XDDTreeView_SinkHelper sinkHelper;
                            while (true)
                            {
                                sinkHelper = (__XDDTreeView_SinkHelper)this.m_aEventSinkHelpers[index];
                                // The first helper whose NodeDragDrop handler equals the one given
                                // is removed.
                                if (sinkHelper.m_NodeDragDropDelegate != null && sinkHelper.m_NodeDragDropDelegate.Equals(value))
                                {
                                    break;
                                }
                                index++;
                                if (index >= count)
                                {
                                    return;
                                }
                            }
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            // Unadvise uses the cookie saved on this helper at add time.
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Stores the handler in the helper's NodeClick delegate.
        /// </summary>
        public event __XDDTreeView_NodeClickEventHandler NodeClick
        {
            add
            {
                lock (this)
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    int cookie = 0;
                    __XDDTreeView_SinkHelper sinkHelper = new __XDDTreeView_SinkHelper();
                    // The cookie is saved so this sink can later be unadvised on its own.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_NodeClickDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        int index = 0;
                        if (0 < count)
                        {
                            __XDDTreeView_SinkHelper sinkHelper;
                            while (true)
                            {
                                sinkHelper = (__XDDTreeView_SinkHelper)this.m_aEventSinkHelpers[index];
                                // Only NodeClick helpers match. A handler not found leaves
                                // everything unchanged.
                                if (sinkHelper.m_NodeClickDelegate != null && sinkHelper.m_NodeClickDelegate.Equals(value))
                                {
                                    break;
                                }
                                index++;
                                if (index >= count)
                                {
                                    return;
                                }
                            }
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // Example: with two NodeClick handlers, count is 2 on the first
                            // removal and 1 on the second, so only the second removal releases the
                            // connection point.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Stores the cast container and makes no connection until a handler is added.
        /// </summary>
        public __XDDTreeView_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)container;
        }
        /// <summary>
        /// Only suppresses finalization.
        /// </summary>
        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }
    }
    /// <summary>
    /// Receives StatusBar callbacks. Each instance carries the delegate of the one event it was
    /// created for.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __XStatusBar_SinkHelper : __XStatusBar
    {
        /// <summary>
        /// Handler for Click. It stays null on helpers created for LngSelect.
        /// </summary>
        public __XStatusBar_ClickEventHandler m_ClickDelegate;
        /// <summary>
        /// Handler for LngSelect. It stays null on helpers created for Click.
        /// </summary>
        public __XStatusBar_LngSelectEventHandler m_LngSelectDelegate;
        /// <summary>
        /// Cookie from Advise, needed to unadvise this sink.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Forwards a parameterless click notification when a handler is stored.
        /// </summary>
        public void Click()
        {
            if (this.m_ClickDelegate == null)
            {
                return;
            }
            this.m_ClickDelegate();
        }
        /// <summary>
        /// lngKeyCode is passed by reference, so a handler that assigns a new key code changes the
        /// value this method hands back to its caller.
        /// </summary>
        public void LngSelect(ref short lngKeyCode)
        {
            // This helper serves Click, or has no handler yet, so the callback is dropped.
            if (this.m_LngSelectDelegate == null)
            {
                return;
            }
            this.m_LngSelectDelegate(ref lngKeyCode);
        }
        /// <summary>
        /// A new helper forwards nothing until an add accessor sets one delegate.
        /// </summary>
        internal __XStatusBar_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ClickDelegate = null;
            this.m_LngSelectDelegate = null;
        }
    }
}
