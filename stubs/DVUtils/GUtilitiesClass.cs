// Stand-in for the utility library's licence key helpers. Part of the licence path: it encodes
// and decodes nothing and hands the text back as given (the licence check refuses anyway).
namespace DVUtils
{
    public class GUtilitiesClass : GUtilities
    {
        public string XorEncryptString(string text, int key) => text;

        public string XorDecryptString(string text, int key) => text;
    }
}
