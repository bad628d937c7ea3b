// Declaration of the host core's GRegistration coclass interface (the licence check), with the
// member the plug-in calls. `New GRegistration` makes the managed stand-in GRegistrationClass.
// ValidateLicense answers an EAnsurLicenseStatus; that enum is declared in 013, which compiles
// against this library, so here the status goes as its number.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("AF770955-DE0A-4698-9403-6442F505650A"), CoClass(typeof(GRegistrationClass))]
    public interface GRegistration
    {
        int ValidateLicense(string sProduct, string sPlugInName, string sLicenseKey);
    }
}
