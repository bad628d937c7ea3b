/*
 * Sink object for the test wizard's event interface that holds only an Advise cookie, zero until
 * set. FHidden keeps it out of type-library browsers.
 */
namespace ansurView {
    using System.Runtime.InteropServices;
    using MSComctlLib;
    
    
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class __XTestWizard_SinkHelper : ansurView.__XTestWizard {
        
        public int m_dwCookie;
        
        internal __XTestWizard_SinkHelper() {
            this.m_dwCookie = 0;
        }
    }
}
