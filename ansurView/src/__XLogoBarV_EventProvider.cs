/*
 * Wraps the logo bar's COM container. Init asks it for the connection point of the event interface
 * named by the GUID and creates an empty helper list. The constructor just casts and stores the
 * container, and Dispose only suppresses finalization.
 */
namespace ansurView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Collections;
    using MSComctlLib;

    internal sealed partial class __XLogoBarV_EventProvider : __XLogoBarV_Event, IDisposable
    {
        private IConnectionPointContainer m_ConnectionPointContainer;
        private ArrayList m_aEventSinkHelpers;
        private IConnectionPoint m_ConnectionPoint;

        private void Init()
        {
            IConnectionPoint ppCP = null;
            // Identifies the event interface requested from the container.
            Guid gUID = new Guid(new byte[] { 0xa1, 0x49, 0xef, 0x17, 0x7e, 100, 0xd4, 0x11, 0xbf, 0x79, 0, 80, 0xda, 0x33, 0x93, 0xd8 });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref gUID, out ppCP);
            this.m_ConnectionPoint = ppCP;
            // Replacing the list drops any helpers held before.
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public __XLogoBarV_EventProvider(object pContainer)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) pContainer;
        }

        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }
    }
}
