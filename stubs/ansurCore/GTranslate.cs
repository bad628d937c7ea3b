// Declaration of the host core's GTranslate coclass interface (the core's translator), with the
// member the plug-in calls. `New GTranslate` makes the managed stand-in GTranslateClass.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("9C6719FA-4261-4679-991E-164675D73969"), CoClass(typeof(GTranslateClass))]
    public interface GTranslate
    {
        string Translate(string sPlugInID, string sTxt);
    }
}
