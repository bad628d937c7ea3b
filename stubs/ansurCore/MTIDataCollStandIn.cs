// Stand-in for the host core's collection of test instruments (IMTIDataColl): instrument data
// kept in order, found by plug-in and instrument id.
using System.Collections;
using System.Collections.Generic;
using AnsurTypeLib;

namespace ansurCore
{
    public class MTIDataCollStandIn : IMTIDataColl
    {
        private readonly List<IMTIData> instruments = new List<IMTIData>();

        public int Count { get { return instruments.Count; } }

        public void Add(IMTIData imdAdd)
        {
            instruments.Add(imdAdd);
        }

        public IMTIData FindItem(string sPlugInID, int lMTIID)
        {
            return instruments.Find(mti => mti.get_PlugInID() == sPlugInID && mti.get_MTIID() == lMTIID);
        }

        public void Remove(string sPlugInID, int lMTIID)
        {
            instruments.Remove(FindItem(sPlugInID, lMTIID));
        }

        public IEnumerator GetEnumerator()
        {
            return instruments.GetEnumerator();
        }
    }
}
