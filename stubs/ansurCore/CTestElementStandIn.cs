// Stand-in for the host core's test element (CTestElement), the object a plug-in's test wraps:
// which plug-in and test it is, its id and parent, its name and filter, and its configuration,
// limits and result, which it clones, saves, loads and prints through their own members. Saved
// as a <TestElement> element holding theirs (<PlugInData>, <ExpectedResult>, <ResultItem>);
// Load also takes a <ResultItem> alone.
using System.Globalization;
using AnsurTypeLib;

namespace ansurCore
{
    public class CTestElementStandIn : CTestElement
    {
        private string plugInID;
        private int testID;
        private ElementInfoStandIn info = new ElementInfoStandIn();
        private ElementFilterStandIn filter = new ElementFilterStandIn();

        public string PlugInID { get { return plugInID; } }
        public int TestID { get { return testID; } }
        public int ID { get; set; }
        public ITestElement Parent { get; set; }
        public IElementInfo Info { get { return info; } }
        public IElementFilter Filter { get { return filter; } }
        public IResultData Result { get; set; }
        public ILimitData Limits { get; set; }
        public IConfigData Configuration { get; set; }

        public void Initialize(ref string sPlugInID, int lTestID, int lID)
        {
            plugInID = sPlugInID;
            testID = lTestID;
            ID = lID;
        }

        // The clone has copies of the configuration and limits, and no result yet.
        public virtual ITestElement Clone()
        {
            CTestElementStandIn clone = (CTestElementStandIn)MemberwiseClone();
            clone.info = new ElementInfoStandIn { Name = info.Name, Description = info.Description };
            clone.filter = new ElementFilterStandIn { ServiceRecordOptions = filter.ServiceRecordOptions };
            clone.Configuration = Configuration == null ? null : Configuration.Clone();
            clone.Limits = Limits == null ? null : Limits.Clone();
            clone.Result = null;
            return clone;
        }

        public void Perform(ITestSetup itsSetup)
        {
            throw new System.NotSupportedException("A test is performed by its plug-in.");
        }

        public void Load(IXmlElement ixeIn, IProgress iprLog)
        {
            if (ixeIn.tagName == "ResultItem")
            {
                Result.Load(ixeIn, iprLog);
                return;
            }
            plugInID = ixeIn.getAttribute("PlugIn");
            testID = int.Parse(ixeIn.getAttribute("TestID"), CultureInfo.InvariantCulture);
            ID = int.Parse(ixeIn.getAttribute("ID"), CultureInfo.InvariantCulture);
            info.Name = ixeIn.getAttribute("Name");
            info.Description = ixeIn.getAttribute("Description");
            filter.ServiceRecordOptions = (EServiceRecordOption)int.Parse(ixeIn.getAttribute("ServiceRecordOptions"), CultureInfo.InvariantCulture);
            for (int i = 0; i < ixeIn.childNodes.length; i++)
            {
                IXmlElement ixePart = (IXmlElement)ixeIn.childNodes.item(i);
                if (ixePart.tagName == "PlugInData" && Configuration != null) Configuration.Load(ixePart, iprLog);
                if (ixePart.tagName == "ExpectedResult" && Limits != null) Limits.Load(ixePart, iprLog);
                if (ixePart.tagName == "ResultItem" && Result != null) Result.Load(ixePart, iprLog);
            }
        }

        public virtual IXmlElement Save(IXmlDocument ixdOwner, int lSaveMode)
        {
            IXmlElement ixeOut = ixdOwner.createElement("TestElement");
            ixeOut.setAttribute("PlugIn", plugInID ?? "");
            ixeOut.setAttribute("TestID", testID.ToString(CultureInfo.InvariantCulture));
            ixeOut.setAttribute("ID", ID.ToString(CultureInfo.InvariantCulture));
            ixeOut.setAttribute("Name", info.Name ?? "");
            ixeOut.setAttribute("Description", info.Description ?? "");
            ixeOut.setAttribute("ServiceRecordOptions", ((int)filter.ServiceRecordOptions).ToString(CultureInfo.InvariantCulture));
            if (Configuration != null) ixeOut.appendChild(Configuration.Save(ixdOwner));
            if (Limits != null) ixeOut.appendChild(Limits.Save(ixdOwner));
            if (Result != null) ixeOut.appendChild(Result.Save(ixdOwner));
            return ixeOut;
        }

        public void PrintReport(IAnsurReport iarReport, ITestSetup itsSetup)
        {
            if (Configuration != null) Configuration.PrintReport(iarReport);
            if (Limits != null) Limits.PrintReport(iarReport, itsSetup);
            if (Result != null) Result.PrintReport(iarReport, itsSetup);
        }

        // An element is put only into a container.
        public bool QuerySetParent(ITestElement iteParent)
        {
            return iteParent is ITestContainer;
        }

        public void Terminate()
        {
            Parent = null;
            Configuration = null;
            Limits = null;
            Result = null;
        }

        public void UpdateReferences()
        {
            throw new System.NotSupportedException("The plug-in updates no references through the core.");
        }

        public object GetMeasurementList()
        {
            throw new System.NotSupportedException("The plug-in's test lists its own measurements.");
        }
    }
}
