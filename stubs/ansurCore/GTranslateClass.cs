// Stand-in for the host core's translator (GTranslate): it translates through the host's
// language set (the AnsurLng stand-in).
namespace ansurCore
{
    public class GTranslateClass : GTranslate
    {
        private readonly AnsurLng.CLanguageSet languageSet = new AnsurLng.CLanguageSet();

        public string Translate(string sPlugInID, string sTxt)
        {
            return languageSet.Translate(sPlugInID, sTxt);
        }
    }
}
