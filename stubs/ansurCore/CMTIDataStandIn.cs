// Stand-in for the host core's test instrument data (CMTIData): which plug-in's instrument it is
// (its id), its type, serial number and firmware version, and custom data items; saved as an
// <MTI> element.
using System.Globalization;
using AnsurTypeLib;

namespace ansurCore
{
    public class CMTIDataStandIn : CMTIData
    {
        private string plugInID;
        private int mtiID;
        private string mtiType;
        private string serialNo;
        private string fwVersion;
        private IItemCollection customData = new CItemCollectionStandIn();

        public string get_PlugInID() { return plugInID; }
        public string get_SerialNo() { return serialNo; }
        public string get_FWVersion() { return fwVersion; }
        public string get_MTIType() { return mtiType; }
        public int get_MTIID() { return mtiID; }
        public IItemCollection get_CustomData() { return customData; }

        public void Initialize(ref string sPlugInID, int iMTIID)
        {
            plugInID = sPlugInID;
            mtiID = iMTIID;
        }

        public void StoreMTIData(ref string sType, ref string sSerialNo, ref string sVersion)
        {
            mtiType = sType;
            serialNo = sSerialNo;
            fwVersion = sVersion;
        }

        public IDataItem AddCustomData(ref string sItemName, ref string sData)
        {
            IDataItem item = new CDataItemStandIn();
            item.set_Name(ref sItemName);
            item.set_data(ref sData);
            customData.Add(item, null, null);
            return item;
        }

        public void Load(IXmlElement ixeIn, IProgress iprLog)
        {
            plugInID = ixeIn.getAttribute("PlugIn");
            mtiID = int.Parse(ixeIn.getAttribute("ID"), CultureInfo.InvariantCulture);
            mtiType = ixeIn.getAttribute("Type");
            serialNo = ixeIn.getAttribute("SerialNo");
            fwVersion = ixeIn.getAttribute("FWVersion");
            if (ixeIn.childNodes.length > 0) customData.Load((IXmlElement)ixeIn.childNodes.item(0), iprLog);
        }

        public IXmlElement Save(IXmlDocument ixdOwner)
        {
            IXmlElement ixeOut = ixdOwner.createElement("MTI");
            ixeOut.setAttribute("PlugIn", plugInID ?? "");
            ixeOut.setAttribute("ID", mtiID.ToString(CultureInfo.InvariantCulture));
            ixeOut.setAttribute("Type", mtiType ?? "");
            ixeOut.setAttribute("SerialNo", serialNo ?? "");
            ixeOut.setAttribute("FWVersion", fwVersion ?? "");
            ixeOut.appendChild(customData.Save(ixdOwner));
            return ixeOut;
        }
    }
}
