using AnsurTypeLib;
using AnsurWrapper;
using Xunit;

namespace AnsurWrapper.Tests
{
    /// <summary>
    /// The host reaches a plug-in's setup only through ISetup: a subclass of 002's Setup is
    /// handed to it as one, and the host's calls land on the subclass's members.
    /// </summary>
    public class SetupTests
    {
        private class KeptSetup : Setup
        {
            private string kept = "";

            public override IDialog CreateDialog() { return null; }

            public override bool HasDialog { get { return false; } }

            public override void RegLoad(int hKey, ref string sRegKey) { sRegKey = kept; }

            public override void RegSave(int hKey, ref string sRegKey) { kept = sRegKey; }

            public override string get_Settings() { return kept; }

            public override void set_Settings(ref string commentString) { kept = commentString; }
        }

        [Fact]
        public void HostCallsThroughISetupReachTheSubclass()
        {
            ISetup setup = new KeptSetup();
            string settings = "Units=SI";
            setup.set_Settings(ref settings);
            string key = "";
            setup.RegLoad(0, ref key);

            Assert.Equal("Units=SI", setup.get_Settings());
            Assert.Equal("Units=SI", key);
        }
    }
}
