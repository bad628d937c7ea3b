/*
 * Connects the COM drop-down's outgoing events to .NET delegates. Each add_ call looks up the
 * connection point on first use, advises a new sink helper carrying only that one delegate, and
 * stores the helper with its cookie in a list shared by all three events. Each remove_ call
 * unadvises and drops the first helper holding an equal delegate. Removing the last helper
 * releases the connection point, so the next add looks it up again. Adds and removes lock on the
 * provider instance.
 */
namespace ansurView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;
    using System.Collections;
    using MSComctlLib;

    /// <summary>
    /// Sink that the connection point calls back through the __XDropDown interface.
    /// ClassInterfaceType.None exposes it to COM only through that interface, and FHidden hides it
    /// in type-library browsers.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __XDropDown_SinkHelper : __XDropDown
    {
        /// <summary>
        /// Each helper gets only the delegate of the add_ method that created it. The other two
        /// stay null, which is why each callback checks before invoking.
        /// </summary>
        public __XDropDown_ChangeEventHandler m_ChangeDelegate;
        public __XDropDown_DropDownEventHandler m_DropDownDelegate;
        public __XDropDown_KeyDownEventHandler m_KeyDownDelegate;
        /// <summary>
        /// Cookie from IConnectionPoint.Advise for this helper; the remove_ methods hand it back to
        /// Unadvise.
        /// </summary>
        public int m_dwCookie;

        public void Change()
        {
            if (this.m_ChangeDelegate != null)
            {
                this.m_ChangeDelegate();
            }
        }

        public void DropDown()
        {
            if (this.m_DropDownDelegate != null)
            {
                this.m_DropDownDelegate();
            }
        }

        /// <summary>
        /// KeyCode and Shift are by ref, so values the handler assigns flow back to the caller.
        /// </summary>
        public void KeyDown(ref short KeyCode, ref short Shift)
        {
            if (this.m_KeyDownDelegate != null)
            {
                this.m_KeyDownDelegate(ref KeyCode, ref Shift);
            }
        }

        internal __XDropDown_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ChangeDelegate = null;
            this.m_DropDownDelegate = null;
            this.m_KeyDownDelegate = null;
        }
    }

    internal sealed partial class __XDropDown_EventProvider : __XDropDown_Event, IDisposable
    {
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One helper per live subscription of any event kind; null before the first add and after
        /// the last remove.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Finds the connection point for the event interface identified by this GUID and starts an
        /// empty list. It discards any existing list, so it runs only while m_ConnectionPoint is
        /// null.
        /// </summary>
        private void Init()
        {
            IConnectionPoint ppCP = null;
            Guid gUID = new Guid(new byte[] { 70, 0x62, 0x11, 0xee, 0x8a, 0x94, 0xd4, 0x11, 0xbf, 0x79, 0, 1, 2, 0x9e, 0xef, 0x77 });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref gUID, out ppCP);
            this.m_ConnectionPoint = ppCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public void add_Change(__XDropDown_ChangeEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __XDropDown_SinkHelper wrapper = new __XDropDown_SinkHelper();
                int pdwCookie = 0;
                // Cookie and delegate are set only after Advise returns, so an event fired during
                // Advise reaches a null delegate and is skipped. If Advise throws, the helper is
                // never listed.
                this.m_ConnectionPoint.Advise(wrapper, out pdwCookie);
                wrapper.m_dwCookie = pdwCookie;
                wrapper.m_ChangeDelegate = value;
                this.m_aEventSinkHelpers.Add(wrapper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes at most the first helper whose Change delegate equals value. Delegate equality
        /// compares target and method, so a handler added twice needs two removes. Example: [Change
        /// A, DropDown B, Change A] with A leaves [DropDown B, Change A].
        /// </summary>
        public void remove_Change(__XDropDown_ChangeEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    // Count is read before removal and the list holds all event kinds, so count <=
                    // 1 below means the matched helper was the only subscription of any kind.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __XDropDown_SinkHelper helper = (__XDropDown_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_ChangeDelegate != null) && helper.m_ChangeDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // With the last subscription gone, the connection point is released
                            // and both fields are nulled so the next add_ runs Init. With count 1,
                            // i then becomes 1 and the loop ends.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            else
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        public void add_DropDown(__XDropDown_DropDownEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __XDropDown_SinkHelper wrapper = new __XDropDown_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(wrapper, out pdwCookie);
                wrapper.m_dwCookie = pdwCookie;
                wrapper.m_DropDownDelegate = value;
                this.m_aEventSinkHelpers.Add(wrapper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        public void remove_DropDown(__XDropDown_DropDownEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __XDropDown_SinkHelper helper = (__XDropDown_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_DropDownDelegate != null) && helper.m_DropDownDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            else
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        public void add_KeyDown(__XDropDown_KeyDownEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __XDropDown_SinkHelper wrapper = new __XDropDown_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(wrapper, out pdwCookie);
                wrapper.m_dwCookie = pdwCookie;
                wrapper.m_KeyDownDelegate = value;
                this.m_aEventSinkHelpers.Add(wrapper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        public void remove_KeyDown(__XDropDown_KeyDownEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __XDropDown_SinkHelper helper = (__XDropDown_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_KeyDownDelegate != null) && helper.m_KeyDownDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            else
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The cast throws InvalidCastException if the object lacks IConnectionPointContainer; no
        /// COM call is made until the first add.
        /// </summary>
        public __XDropDown_EventProvider(object pContainer)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) pContainer;
        }

        /// <summary>
        /// Only suppresses finalization. Advised helpers and the connection point stay as they are,
        /// so subscriptions end only through the remove_ methods.
        /// </summary>
        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }
    }
}
