// Stand-in for the host core's service record (CServiceRecord): a test's status and readings
// ("/12.5/3") under an id; the complete record, unless set, is the id, status and readings in one
// line ("id/PASS/12.5/3"). Saved as a <ServiceRecord> element.
using AnsurTypeLib;

namespace ansurCore
{
    public class CServiceRecordStandIn : CServiceRecord
    {
        private string completeRecord;
        private string id;
        private string status;
        private string value;

        public string get_CompleteRecord() { return completeRecord ?? id + "/" + status + value; }
        public void set_CompleteRecord(ref string value) { completeRecord = value; }
        public string get_ID() { return id; }
        public void set_ID(ref string value) { id = value; }
        public string get_Status() { return status; }
        public void set_Status(ref string value) { status = value; }
        public string get_value() { return value; }
        public void set_value(ref string value) { this.value = value; }

        public void Initialize(IElementFilter iefFilter, ref string sStatus, ref string sValues)
        {
            status = sStatus;
            value = sValues;
        }

        public IServiceRecord Clone()
        {
            return (IServiceRecord)MemberwiseClone();
        }

        public void Load(IXmlElement ixeIn, IProgress iprLog)
        {
            id = ixeIn.getAttribute("ID");
            status = ixeIn.getAttribute("Status");
            value = ixeIn.getAttribute("Value");
            completeRecord = ixeIn.Text;
        }

        public IXmlElement Save(IXmlDocument ixdOwner)
        {
            IXmlElement ixeOut = ixdOwner.createElement("ServiceRecord");
            ixeOut.setAttribute("ID", id ?? "");
            ixeOut.setAttribute("Status", status ?? "");
            ixeOut.setAttribute("Value", value ?? "");
            ixeOut.Text = get_CompleteRecord();
            return ixeOut;
        }
    }
}
