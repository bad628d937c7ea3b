/*
 * Wraps the test wizard's COM container. Init finds the connection point of the event interface
 * given by the GUID and creates an empty helper list. The constructor only casts and stores the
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

    internal sealed partial class __XTestWizard_EventProvider : __XTestWizard_Event, IDisposable
    {
        private IConnectionPointContainer m_ConnectionPointContainer;
        private ArrayList m_aEventSinkHelpers;
        private IConnectionPoint m_ConnectionPoint;

        private void Init()
        {
            IConnectionPoint ppCP = null;
            // Event interface ID passed to FindConnectionPoint.
            Guid gUID = new Guid(new byte[] { 12, 0x58, 0x5e, 0x84, 0x34, 0x83, 0xd4, 0x11, 0xbf, 0x79, 0, 1, 2, 0x9e, 0xef, 0x77 });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref gUID, out ppCP);
            this.m_ConnectionPoint = ppCP;
            // Replacing the list drops any helpers held before.
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public __XTestWizard_EventProvider(object pContainer)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) pContainer;
        }

        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }
    }
}
