// Stand-in for the host language library's CLanguageSet coclass interface. `New CLanguageSet`
// makes the managed CLanguageSetClass through the CoClass attribute (no COM here).
using System.Runtime.InteropServices;

namespace AnsurLng
{
    [ComImport, Guid("13752D2E-926E-4966-8369-0D6CFE1A02B7"), CoClass(typeof(CLanguageSetClass))]
    public interface CLanguageSet
    {
        void Initialize(string language);
        string Translate(string section, string text);
    }
}
