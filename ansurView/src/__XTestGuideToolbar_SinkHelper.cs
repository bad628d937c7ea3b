/*
 * Sink object for the test guide toolbar's event interface holding only an Advise cookie, zero
 * until set. ClassInterfaceType.None exposes it only through __XTestGuideToolbar.
 */
namespace ansurView {
    using System.Runtime.InteropServices;
    using MSComctlLib;
    
    
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class __XTestGuideToolbar_SinkHelper : ansurView.__XTestGuideToolbar {
        
        public int m_dwCookie;
        
        internal __XTestGuideToolbar_SinkHelper() {
            this.m_dwCookie = 0;
        }
    }
}
