// Stand-in for the host's language set. No language data ships here, so Translate answers the
// text after "NNNNN::", spaces kept (the text itself when it has no "::").
namespace AnsurLng
{
    public class CLanguageSetClass : CLanguageSet
    {
        public string Language { get; private set; }

        public void Initialize(string language)
        {
            Language = language;
        }

        public string Translate(string section, string text)
        {
            if (text == null) return null;
            int index = text.IndexOf("::", System.StringComparison.Ordinal);
            return index < 0 ? text : text.Substring(index + 2);
        }
    }
}
