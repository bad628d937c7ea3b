// Stand-in for the resource library's GResourceLocator coclass interface. `New GResourceLocator`
// makes the managed GResourceLocatorClass (no COM here).
using System.Runtime.InteropServices;

namespace DVP_Resources
{
    [ComImport, Guid("D67901CE-90F4-429B-A8F8-F55EB22D01C9"), CoClass(typeof(GResourceLocatorClass))]
    public interface GResourceLocator
    {
        stdole.StdPicture RES_LoadIcon(EIconResourceID__ id);
    }
}
