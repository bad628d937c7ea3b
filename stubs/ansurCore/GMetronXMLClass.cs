// Stand-in for the host core's XML helpers (GMetronXML): CreateMetronFile makes a metron file
// (an XML document over System.Xml, read with Load); a result status is saved as a <Status>
// element holding the status number, with the failed standard's name as its FailedStandard
// attribute, and loaded back from one.
using System.Globalization;
using AnsurTypeLib;

namespace ansurCore
{
    public class GMetronXMLClass : GMetronXML
    {
        public IXmlMetronFile CreateMetronFile()
        {
            return new MetronXmlFile();
        }

        public IXmlElement XmlSaveStatus(IXmlDocument ixdOwner, EResultStatus ersStatus, string sFailedStandard)
        {
            IXmlElement ixeStatus = ixdOwner.createElement("Status");
            ixeStatus.Text = ((int)ersStatus).ToString(CultureInfo.InvariantCulture);
            if (!string.IsNullOrEmpty(sFailedStandard)) ixeStatus.setAttribute("FailedStandard", sFailedStandard);
            return ixeStatus;
        }

        public void XmlLoadStatus(IXmlElement ixeIn, ref EResultStatus ersStatus, ref string sFailedStandard)
        {
            ersStatus = (EResultStatus)int.Parse(ixeIn.Text, CultureInfo.InvariantCulture);
            sFailedStandard = ixeIn.getAttribute("FailedStandard");
        }
    }
}
