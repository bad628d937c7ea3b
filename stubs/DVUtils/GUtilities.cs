// Stand-in for the utility library's GUtilities coclass interface (licence key helpers).
// `New GUtilities` makes the managed GUtilitiesClass (no COM here).
using System.Runtime.InteropServices;

namespace DVUtils
{
    [ComImport, Guid("6A3ADBC8-16F8-46DF-BDC1-1B951B36D226"), CoClass(typeof(GUtilitiesClass))]
    public interface GUtilities
    {
        string XorEncryptString(string text, int key);
        string XorDecryptString(string text, int key);
    }
}
