// Stand-in for the host core's standard (CStandard): named limits kept in order. TestLimits
// tests a value against the limit with the given key (no such limit: no status).
using System.Collections.Generic;
using System.Globalization;
using AnsurTypeLib;

namespace ansurCore
{
    public class CStandardStandIn : CStandard
    {
        private string alphaName;
        private string completeName;
        private EStandardType standardType;
        private List<ILimit> limits = new List<ILimit>();

        public string get_AlphaName() { return alphaName; }
        public string get_CompleteName() { return completeName; }
        public EStandardType get_StandardType() { return standardType; }
        public ILimitColl get_Limits() { return new LimitCollStandIn(limits); }

        public void Initialize(ref string sAlphaName, ref string sCompleteName, EStandardType estType)
        {
            alphaName = sAlphaName;
            completeName = sCompleteName;
            standardType = estType;
        }

        public IStandard Clone()
        {
            CStandardStandIn clone = (CStandardStandIn)MemberwiseClone();
            clone.limits = limits.ConvertAll(limit => limit.Clone());
            return clone;
        }

        public void Load(IXmlElement ixeIn, IProgress iprLog)
        {
            alphaName = ixeIn.getAttribute("AlphaName");
            completeName = ixeIn.getAttribute("CompleteName");
            standardType = (EStandardType)int.Parse(ixeIn.getAttribute("Type"), CultureInfo.InvariantCulture);
            limits.Clear();
            for (int i = 0; i < ixeIn.childNodes.length; i++)
            {
                ILimit limit = new CLimit();
                limit.Load((IXmlElement)ixeIn.childNodes.item(i), iprLog);
                limits.Add(limit);
            }
        }

        public IXmlElement Save(IXmlDocument ixdOwner)
        {
            IXmlElement ixeOut = ixdOwner.createElement("Standard");
            ixeOut.setAttribute("AlphaName", alphaName);
            ixeOut.setAttribute("CompleteName", completeName);
            ixeOut.setAttribute("Type", ((int)standardType).ToString(CultureInfo.InvariantCulture));
            foreach (ILimit limit in limits) ixeOut.appendChild(limit.Save(ixdOwner));
            return ixeOut;
        }

        public void AddLimit(ILimit ilmNewLimit)
        {
            limits.Add(ilmNewLimit);
        }

        // iBefore / iAfter count from 1; with neither the limit goes last.
        public void AddLimit2(ILimit ilmLimit, int iBefore = 0, int iAfter = 0)
        {
            limits.Insert(iBefore > 0 ? iBefore - 1 : iAfter > 0 ? iAfter : limits.Count, ilmLimit);
        }

        public EResultStatus TestLimits(ref string sKey, float rValue, object vPresetValue)
        {
            string key = sKey;
            ILimit limit = limits.Find(item => item.get_Key() == key);
            return limit == null ? EResultStatus.eRNone : limit.TestValue(rValue, vPresetValue);
        }
    }
}
