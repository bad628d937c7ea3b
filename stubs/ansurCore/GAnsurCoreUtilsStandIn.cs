// Stand-in for the host core's test guide helpers (GAnsurCoreUtils): the test guide window's
// caption is the test element's name; QueryAbortTest asks the operator whether to abort.
using System.Windows.Forms;

namespace ansurCore
{
    public class GAnsurCoreUtilsStandIn : GAnsurCoreUtils
    {
        public string CreateTestGuideCaption(AnsurTypeLib.ITestElement iteOwner)
        {
            return iteOwner.Info.Name;
        }

        public bool QueryAbortTest()
        {
            return MessageBox.Show("Do you want to abort the test?", "Abort test", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes;
        }
    }
}
