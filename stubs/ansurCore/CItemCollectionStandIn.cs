// Stand-in for the host core's data item collection (CItemCollection): data items kept in
// order, counted from 1, or found by name; saved as an <Items> element of <Item>s.
using System.Collections;
using System.Collections.Generic;
using AnsurTypeLib;

namespace ansurCore
{
    public class CItemCollectionStandIn : CItemCollection, IItemCollection
    {
        private List<IDataItem> items = new List<IDataItem>();

        public int get_Count() { return items.Count; }

        public IDataItem get_item(int lIndex, ref string sName)
        {
            if (lIndex > 0) return items[lIndex - 1];
            string name = sName;
            return items.Find(item => item.get_Name() == name);
        }

        // The item goes before idiBefore, else after idiAfter, else last.
        public void Add(IDataItem idiAdd, IDataItem idiBefore, IDataItem idiAfter)
        {
            int index = idiBefore != null ? items.IndexOf(idiBefore) : idiAfter != null ? items.IndexOf(idiAfter) + 1 : items.Count;
            items.Insert(index < 0 ? items.Count : index, idiAdd);
        }

        public void Remove(IDataItem idiRem)
        {
            items.Remove(idiRem);
        }

        public IItemCollection Clone()
        {
            CItemCollectionStandIn clone = new CItemCollectionStandIn();
            clone.items = items.ConvertAll(item => item.Clone());
            return clone;
        }

        public void Load(IXmlElement ixeIn, IProgress iprLog)
        {
            items.Clear();
            for (int i = 0; i < ixeIn.childNodes.length; i++)
            {
                IDataItem item = new CDataItemStandIn();
                item.Load((IXmlElement)ixeIn.childNodes.item(i));
                items.Add(item);
            }
        }

        public IXmlElement Save(IXmlDocument ixdOwner)
        {
            IXmlElement ixeOut = ixdOwner.createElement("Items");
            foreach (IDataItem item in items) ixeOut.appendChild(item.Save(ixdOwner));
            return ixeOut;
        }

        public void LoadRegDefaults(ref string sPlugInID, int hKey, ref string sRegKey)
        {
            throw new System.NotSupportedException("The plug-in reads no data item defaults through the core.");
        }

        public IEnumerator GetEnumerator()
        {
            return items.GetEnumerator();
        }
    }
}
