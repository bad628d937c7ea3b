// Stand-in for the host core's data item (CDataItem): a named piece of data with its caption,
// order and flags, saved as an <Item> element.
using System.Globalization;
using AnsurTypeLib;

namespace ansurCore
{
    public class CDataItemStandIn : CDataItem, IDataItem
    {
        private string name;
        private short order;
        private string caption;
        private string data;
        private bool required;
        private bool isKey;

        public string get_Name() { return name; }
        public void set_Name(ref string value) { name = value; }
        public short get_Order() { return order; }
        public void set_Order(short value) { order = value; }
        public string get_Caption() { return caption; }
        public void set_Caption(ref string value) { caption = value; }
        public string get_data() { return data; }
        public void set_data(ref string value) { data = value; }
        public bool get_Required() { return required; }
        public void set_Required(bool value) { required = value; }
        public bool get_IsKey() { return isKey; }
        public void set_IsKey(bool value) { isKey = value; }

        public IDataItem Clone()
        {
            return (IDataItem)MemberwiseClone();
        }

        public void Load(IXmlElement ixeIn)
        {
            name = ixeIn.getAttribute("Name");
            caption = ixeIn.getAttribute("Caption");
            order = short.Parse(ixeIn.getAttribute("Order"), CultureInfo.InvariantCulture);
            required = ixeIn.getAttribute("Required") == "1";
            isKey = ixeIn.getAttribute("IsKey") == "1";
            data = ixeIn.Text;
        }

        public IXmlElement Save(IXmlDocument ixdOwner)
        {
            IXmlElement ixeOut = ixdOwner.createElement("Item");
            ixeOut.setAttribute("Name", name ?? "");
            ixeOut.setAttribute("Caption", caption ?? "");
            ixeOut.setAttribute("Order", order.ToString(CultureInfo.InvariantCulture));
            ixeOut.setAttribute("Required", required ? "1" : "0");
            ixeOut.setAttribute("IsKey", isKey ? "1" : "0");
            ixeOut.Text = data ?? "";
            return ixeOut;
        }
    }
}
