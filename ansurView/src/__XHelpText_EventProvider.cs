/*
 * Holds the COM container of a help-text object and, once Init runs, the connection point for its
 * outgoing event interface plus an empty sink-helper list. The constructor only stores the
 * container and makes no COM call.
 */
namespace ansurView {
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Collections;
    using MSComctlLib;
    
    
    internal sealed partial class __XHelpText_EventProvider : ansurView.__XHelpText_Event, System.IDisposable {
        
        private IConnectionPointContainer m_ConnectionPointContainer;

        private System.Collections.ArrayList m_aEventSinkHelpers;

        private IConnectionPoint m_ConnectionPoint;

        private void Init() {
            IConnectionPoint pConnectionPoint = null;
            // Interface ID handed to FindConnectionPoint to select this object's event interface.
            System.Guid IID__XHelpText_Events = new System.Guid(new byte[] { ((byte)(100)), ((byte)(16)), ((byte)(199)), ((byte)(91)), ((byte)(110)), ((byte)(148)), ((byte)(175)), ((byte)(70)), ((byte)(148)), ((byte)(60)), ((byte)(37)), ((byte)(52)), ((byte)(25)), ((byte)(129)), ((byte)(90)), ((byte)(181)) });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref IID__XHelpText_Events, out pConnectionPoint);
            this.m_ConnectionPoint = pConnectionPoint;
            // A fresh list replaces any earlier one, so helpers held before are dropped.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        public __XHelpText_EventProvider(object pContainer) {
            this.m_ConnectionPointContainer = ((IConnectionPointContainer)(pContainer));
        }
        
        public void Dispose() {
            // Only suppresses finalization; no connection state is touched.
            System.GC.SuppressFinalize(this);
        }
    }
}
