/*
 * Maps the standard list's SelectionChange COM event onto .NET delegates. The first add finds the
 * connection point via Init, and each add advises its own helper and lists it with its cookie.
 * Each remove unadvises the first helper whose delegate equals the argument. When that helper was
 * the last, the connection point is released and both fields return to null, so a later add
 * repeats the lookup.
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

    internal sealed partial class __XStandardList_EventProvider : __XStandardList_Event, IDisposable
    {
        private IConnectionPointContainer m_ConnectionPointContainer;
        private ArrayList m_aEventSinkHelpers;
        private IConnectionPoint m_ConnectionPoint;

        private void Init()
        {
            IConnectionPoint ppCP = null;
            // Interface ID for the container's FindConnectionPoint lookup.
            Guid gUID = new Guid(new byte[] { 0x76, 0x49, 0xef, 0x17, 0x7e, 100, 0xd4, 0x11, 0xbf, 0x79, 0, 80, 0xda, 0x33, 0x93, 0xd8 });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref gUID, out ppCP);
            this.m_ConnectionPoint = ppCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public void add_SelectionChange(__XStandardList_SelectionChangeEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                // A null connection point means never initialized or released by the last remove.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __XStandardList_SinkHelper wrapper = new __XStandardList_SinkHelper();
                int pdwCookie = 0;
                // The delegate is assigned after Advise returns, so a callback during Advise is
                // dropped by the helper's null check.
                this.m_ConnectionPoint.Advise(wrapper, out pdwCookie);
                wrapper.m_dwCookie = pdwCookie;
                wrapper.m_SelectionChangeDelegate = value;
                this.m_aEventSinkHelpers.Add(wrapper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Only the first equal delegate is removed. A handler subscribed twice needs two calls,
        /// and an unmatched handler leaves everything unchanged.
        /// </summary>
        public void remove_SelectionChange(__XStandardList_SelectionChangeEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __XStandardList_SinkHelper helper = (__XStandardList_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_SelectionChangeDelegate != null) && helper.m_SelectionChangeDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // count was taken before RemoveAt, so 1 means the list is now empty
                            // and the connection point can be released.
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

        public __XStandardList_EventProvider(object pContainer)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) pContainer;
        }

        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }

    }
}
