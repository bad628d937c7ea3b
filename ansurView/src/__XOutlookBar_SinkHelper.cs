/*
 * Routes the outlook bar's ItemClick COM event to .NET delegates. add_ItemClick looks up the
 * connection point on first use, advises a new helper holding one delegate, and lists it.
 * remove_ItemClick unadvises the first matching helper and, when it was the last, releases the
 * connection point so a later add starts over.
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
    /// Sink the connection point calls through __XOutlookBar; it forwards to its single delegate
    /// when one is set.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __XOutlookBar_SinkHelper : __XOutlookBar
    {
        public __XOutlookBar_ItemClickEventHandler m_ItemClickDelegate;
        public int m_dwCookie;

        /// <summary>
        /// Group and Item are by ref, so a handler can replace them and the caller sees the new
        /// values.
        /// </summary>
        public void ItemClick(ref string Group, ref object Item)
        {
            if (this.m_ItemClickDelegate != null)
            {
                this.m_ItemClickDelegate(ref Group, ref Item);
            }
        }

        internal __XOutlookBar_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ItemClickDelegate = null;
        }
    }

    internal sealed partial class __XOutlookBar_EventProvider : __XOutlookBar_Event, IDisposable
    {
        private IConnectionPointContainer m_ConnectionPointContainer;
        private System.Collections.ArrayList m_aEventSinkHelpers;
        private IConnectionPoint m_ConnectionPoint;

        private void Init()
        {
            IConnectionPoint ppCP = null;
            Guid gUID = new Guid(new byte[] { 0xd8, 0xf9, 0xd6, 3, 0xff, 0xbc, 0xd5, 0x11, 0x9b, 0x30, 0, 80, 0xda, 0x33, 0x93, 0xd8 });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref gUID, out ppCP);
            this.m_ConnectionPoint = ppCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Locks the provider so list and connection point change together. The delegate is stored
        /// only after Advise returns, and the helper is listed only if Advise succeeds.
        /// </summary>
        public void add_ItemClick(__XOutlookBar_ItemClickEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __XOutlookBar_SinkHelper wrapper = new __XOutlookBar_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(wrapper, out pdwCookie);
                wrapper.m_dwCookie = pdwCookie;
                wrapper.m_ItemClickDelegate = value;
                this.m_aEventSinkHelpers.Add(wrapper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Matches by delegate equality and removes only the first match. Example: two helpers both
        /// holding handler H; one call unadvises index 0 and breaks, leaving one H subscribed.
        /// </summary>
        public void remove_ItemClick(__XOutlookBar_ItemClickEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __XOutlookBar_SinkHelper helper = (__XOutlookBar_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_ItemClickDelegate != null) && helper.m_ItemClickDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // count is the size before removal, so 1 here means the list is now
                            // empty. The connection point is released and nulled, making the next
                            // add run Init.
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

        public __XOutlookBar_EventProvider(object pContainer)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) pContainer;
        }

        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }
    }
}
