// Example host: starts the plug-in as the host does and prints what it answers. It writes the
// registry keys (the master file's folder beside this program, the template VTPlus.mpc shipped
// beside PlugInBO.dll, the language), makes PlugInEntry.BasePlugIn with CreateObject, calls
// Initialize with its progress object, and prints ID, Name, Version, Flags and the tests, or the
// error the plug-in raises (the licence refusal). The plug-in's XML documents and test setup are
// the core's stand-ins (ansurCore.MetronXmlFile, CTestSetup).
using System;
using System.IO;
using AnsurTypeLib;
using Microsoft.VisualBasic;

namespace ExampleHost
{
    public static class Program
    {
        public static int Main(string[] args)
        {
            string folder = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar);
            HostRegistry.Write(Path.Combine(folder, "Master"), Path.Combine(folder, "VTPlus.mpc"), "English");

            IPlugIn plugIn;
            try
            {
                plugIn = (IPlugIn)Interaction.CreateObject("PlugInEntry.BasePlugIn");
            }
            catch (Exception error)
            {
                Console.WriteLine("CreateObject: {0}", error.Message);
                return 1;
            }
            try
            {
                plugIn.Initialize(new HostProgress());
            }
            catch (Exception error)
            {
                Console.WriteLine("Initialize: {0}", error.Message);
            }
            Print("ID", () => plugIn.ID);
            Print("Name", () => plugIn.Name);
            Print("Version", () => plugIn.Version);
            Print("Flags", () => plugIn.Flags);
            Print("Tests", () =>
            {
                if (plugIn.Tests == null) return "none";
                string tests = "";
                foreach (ITestElement test in plugIn.Tests) tests += Environment.NewLine + "  " + test.TestID + " " + test.Info.Name;
                return tests;
            });
            return 0;
        }

        private static void Print(string answer, Func<object> ask)
        {
            try
            {
                Console.WriteLine("{0}: {1}", answer, ask());
            }
            catch (Exception error)
            {
                Console.WriteLine("{0}: {1}", answer, error.Message);
            }
        }
    }
}
