// Example host: the registry keys the host leaves for the plug-in, pointing at this machine's folders.
// Each value is written where its reader reads it: the master file's folder (XmlParser.ValidateXml,
// HKCU), the log's folder, the same (LogClass, HKLM under PlugInConstants.PlugInPath), the test
// template's path (SetupPresenter.RegLoad, HKLM) and the host's language (PlugInConstants' language
// set, HKLM). The paths are read up to their last backslash. No licence key is written: the licence
// check refuses.
using System.IO;
using Microsoft.Win32;

namespace ExampleHost
{
    public static class HostRegistry
    {
        public const string PlugInKey = @"Software\Fluke\ansur\VTPlus";
        public const string LanguageKey = Common.PlugInConstants.LanguagePath;
        public const string LogKey = Common.PlugInConstants.PlugInPath;

        public static void Write(string masterFolder, string templateFile, string language)
        {
            Directory.CreateDirectory(masterFolder);
            using (RegistryKey key = Registry.CurrentUser.CreateSubKey(PlugInKey))
                key.SetValue("Configuration", masterFolder + @"\GasFlowAnalyzerMaster.xml");
            using (RegistryKey key = Registry.LocalMachine.CreateSubKey(LogKey))
                key.SetValue("Configuration", masterFolder + @"\GasFlowAnalyzerMaster.xml");
            using (RegistryKey key = Registry.LocalMachine.CreateSubKey(PlugInKey))
                key.SetValue("Configuration", Path.GetDirectoryName(templateFile) + @"\" + Path.GetFileName(templateFile));
            using (RegistryKey key = Registry.LocalMachine.CreateSubKey(LanguageKey))
                key.SetValue("GUI", language);
        }
    }
}
