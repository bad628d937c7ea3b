/*
 * Connects the rich-edit control's three COM events, Change, HyperlinkClick and SelChange, to .NET
 * delegates. Every add_ method lazily finds the connection point, advises a new helper carrying
 * only its own delegate, and keeps the helper in one list shared by all three events. Every
 * remove_ method unadvises the first helper whose delegate of that kind equals the argument.
 * Removing the last helper of any kind releases the connection point and nulls the list, so state
 * returns to how the constructor left it.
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
    /// Each instance is advised separately on the connection point, so the source calls every sink
    /// method on every helper.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __XRichEdit_SinkHelper : __XRichEdit
    {
        /// <summary>
        /// Only the slot matching the creating add_ method is filled. A Change helper still
        /// receives SelChange calls, which the null check turns into no-ops.
        /// </summary>
        public __XRichEdit_ChangeEventHandler m_ChangeDelegate;
        public __XRichEdit_HyperlinkClickEventHandler m_HyperlinkClickDelegate;
        public __XRichEdit_SelChangeEventHandler m_SelChangeDelegate;
        /// <summary>
        /// Returned by Advise and required by Unadvise to detach exactly this helper.
        /// </summary>
        public int m_dwCookie;

        public void Change()
        {
            if (this.m_ChangeDelegate != null)
            {
                this.m_ChangeDelegate();
            }
        }

        /// <summary>
        /// hyperlink and Button are by ref, so changes made by the handler reach the caller's
        /// variables.
        /// </summary>
        public void HyperlinkClick(ref string hyperlink, ref short Button)
        {
            if (this.m_HyperlinkClickDelegate != null)
            {
                this.m_HyperlinkClickDelegate(ref hyperlink, ref Button);
            }
        }

        public void SelChange()
        {
            if (this.m_SelChangeDelegate != null)
            {
                this.m_SelChangeDelegate();
            }
        }

        /// <summary>
        /// Internal, so helpers are created only from within this assembly. Cookie and delegates
        /// are filled by the add_ method after Advise.
        /// </summary>
        internal __XRichEdit_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ChangeDelegate = null;
            this.m_HyperlinkClickDelegate = null;
            this.m_SelChangeDelegate = null;
        }
    }

    internal sealed partial class __XRichEdit_EventProvider : __XRichEdit_Event, IDisposable
    {
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Shared by all three event kinds; its null state means no subscriptions and no connection
        /// point.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Resets the list, so callers invoke it only when m_ConnectionPoint is null. That is the
        /// case before the first add and after the last remove.
        /// </summary>
        private void Init()
        {
            IConnectionPoint ppCP = null;
            Guid gUID = new Guid(new byte[] { 0xbb, 0xa9, 0x95, 0xae, 0x6d, 0xad, 0x80, 0x4e, 0xba, 0xb9, 0x4d, 0x68, 0x3d, 0x3e, 40, 0x73 });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref gUID, out ppCP);
            this.m_ConnectionPoint = ppCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public void add_Change(__XRichEdit_ChangeEventHandler value)
        {
            // Monitor on this provider serializes adds and removes with each other.
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __XRichEdit_SinkHelper wrapper = new __XRichEdit_SinkHelper();
                int pdwCookie = 0;
                // If Advise fails, the exception leaves the list unchanged and the finally block
                // still releases the lock.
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
        /// Removes at most one subscription. With [Change A, SelChange B] and A, index 0 goes,
        /// count was 2, the loop breaks, and [SelChange B] remains attached.
        /// </summary>
        public void remove_Change(__XRichEdit_ChangeEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    // Snapshot before removal; a null list makes the call a no-op.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __XRichEdit_SinkHelper helper = (__XRichEdit_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_ChangeDelegate != null) && helper.m_ChangeDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Count 1 means this was the only subscription of any kind, so the
                            // connection point is released. Init must run again before the next
                            // Advise.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            else
                            {
                                // Without this break the loop would read past the shortened list.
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

        public void add_HyperlinkClick(__XRichEdit_HyperlinkClickEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __XRichEdit_SinkHelper wrapper = new __XRichEdit_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(wrapper, out pdwCookie);
                wrapper.m_dwCookie = pdwCookie;
                wrapper.m_HyperlinkClickDelegate = value;
                this.m_aEventSinkHelpers.Add(wrapper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        public void remove_HyperlinkClick(__XRichEdit_HyperlinkClickEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __XRichEdit_SinkHelper helper = (__XRichEdit_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_HyperlinkClickDelegate != null) && helper.m_HyperlinkClickDelegate.Equals(value))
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

        public void add_SelChange(__XRichEdit_SelChangeEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __XRichEdit_SinkHelper wrapper = new __XRichEdit_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(wrapper, out pdwCookie);
                wrapper.m_dwCookie = pdwCookie;
                wrapper.m_SelChangeDelegate = value;
                this.m_aEventSinkHelpers.Add(wrapper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        public void remove_SelChange(__XRichEdit_SelChangeEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __XRichEdit_SinkHelper helper = (__XRichEdit_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_SelChangeDelegate != null) && helper.m_SelChangeDelegate.Equals(value))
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
        /// Only stores the container; the first add triggers the COM lookup.
        /// </summary>
        public __XRichEdit_EventProvider(object pContainer)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) pContainer;
        }

        /// <summary>
        /// Only suppresses finalization; subscriptions stay advised until removed.
        /// </summary>
        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }
    }
}
