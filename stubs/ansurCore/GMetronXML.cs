// Declaration of the host core's GMetronXML coclass interface (the core's XML helpers), with the
// members the plug-in calls. `New GMetronXML` makes the managed stand-in GMetronXMLClass.
using System.Runtime.InteropServices;
using AnsurTypeLib;

namespace ansurCore
{
    [ComImport, Guid("9CA7A382-3002-47CE-B9BF-5214B0D15407"), CoClass(typeof(GMetronXMLClass))]
    public interface GMetronXML
    {
        IXmlMetronFile CreateMetronFile();
        IXmlElement XmlSaveStatus(IXmlDocument ixdOwner, EResultStatus ersStatus, string sFailedStandard);
        void XmlLoadStatus(IXmlElement ixeIn, ref EResultStatus ersStatus, ref string sFailedStandard);
    }
}
