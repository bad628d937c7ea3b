// Stand-in for the host core's test setup (CTestSetup): what a test run is set up with (the
// selected standards, the test instruments, the device-under-test data and document links),
// the operator's last action, the elements performed so far (Register; Status), and the test
// guide window's place (WindowData). No activities are selected with it, so every element
// applies (IsApplicable).
using AnsurTypeLib;

namespace ansurCore
{
    public class CTestSetupStandIn : CTestSetup
    {
        private readonly IItemCollection dutInfo = new CItemCollectionStandIn();
        private readonly IItemCollection docLinks = new CItemCollectionStandIn();
        private readonly IMTIDataColl testInstruments = new MTIDataCollStandIn();
        private readonly IStandardColl selectedStandards = new CStandardCollStandIn();
        private readonly TestStatusStandIn status = new TestStatusStandIn();
        private readonly CWindowData windowData = new CWindowDataStandIn();

        public ETestAction Action { get; set; }
        public IItemCollection get_DUTInfo() { return dutInfo; }
        public IItemCollection get_DocLinks() { return docLinks; }
        public IMTIDataColl get_TestInstruments() { return testInstruments; }
        public IStandardColl get_SelectedStandards() { return selectedStandards; }
        public ITestStatus get_Status() { return status; }
        public CWindowData WindowData { get { return windowData; } }

        public IActivities get_SelectedActivities()
        {
            throw new System.NotSupportedException("No activities are selected with this setup.");
        }

        public bool IsApplicable(ITestElement iteCurrent)
        {
            return true;
        }

        public IConfigData GetDUTData(ref string sPlugInID)
        {
            throw new System.NotSupportedException("No device-under-test data is stored with this setup.");
        }

        public void Register(ITestElement iteCurrent)
        {
            status.Performed.Add(iteCurrent);
        }

        public void Reset()
        {
            Action = ETestAction.eTAdvance;
            status.Performed.Clear();
        }
    }
}
