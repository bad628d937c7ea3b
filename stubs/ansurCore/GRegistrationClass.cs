// Stand-in for the host core's licence check (GRegistration). The licence stays in force:
// ValidateLicense always refuses, whatever it is given. It answers 0,
// EAnsurLicenseStatus.ealLicenseCancelled, never a licensed or demo status.
namespace ansurCore
{
    public class GRegistrationClass : GRegistration
    {
        public int ValidateLicense(string sProduct, string sPlugInName, string sLicenseKey)
        {
            return 0;
        }
    }
}
