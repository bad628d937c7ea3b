// Declaration of the ansurView library's event interface __XRichEdit_Event, which the interop code 016 lacks.
using System.Runtime.InteropServices;

namespace ansurView
{
    /// <summary>Its provider subscribes through add_/remove_ methods, so they are declared as such.</summary>
    [ComEventInterface(typeof(__XRichEdit), typeof(__XRichEdit_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface __XRichEdit_Event
    {
        void add_Change(__XRichEdit_ChangeEventHandler handler);
        void remove_Change(__XRichEdit_ChangeEventHandler handler);
        void add_HyperlinkClick(__XRichEdit_HyperlinkClickEventHandler handler);
        void remove_HyperlinkClick(__XRichEdit_HyperlinkClickEventHandler handler);
        void add_SelChange(__XRichEdit_SelChangeEventHandler handler);
        void remove_SelChange(__XRichEdit_SelChangeEventHandler handler);
    }
}
