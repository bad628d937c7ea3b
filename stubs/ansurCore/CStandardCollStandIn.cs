// Stand-in for the host core's collection of standards (CStandardColl): standards kept in order,
// counted from 1, or found by their names. Saved as an <ExpectedResult> element holding one
// <Standard> per standard; Load reads the <Standard> children of the element it is given.
using System.Collections;
using System.Collections.Generic;
using AnsurTypeLib;

namespace ansurCore
{
    public class CStandardCollStandIn : CStandardColl
    {
        private List<IStandard> standards = new List<IStandard>();

        public int get_Count() { return standards.Count; }

        public IStandard get_item(int iIndex, ref string sAlphaName, ref string sCompleteName)
        {
            if (iIndex > 0) return standards[iIndex - 1];
            string alphaName = sAlphaName, completeName = sCompleteName;
            return standards.Find(standard => standard.get_AlphaName() == alphaName && standard.get_CompleteName() == completeName);
        }

        public IStandardColl Clone()
        {
            CStandardCollStandIn clone = new CStandardCollStandIn();
            clone.standards = standards.ConvertAll(standard => standard.Clone());
            return clone;
        }

        public void Load(IXmlElement ixeIn, IProgress iprLog)
        {
            standards.Clear();
            for (int i = 0; i < ixeIn.childNodes.length; i++)
            {
                IXmlElement ixeStandard = (IXmlElement)ixeIn.childNodes.item(i);
                if (ixeStandard.tagName != "Standard") continue;
                IStandard standard = new CStandard();
                standard.Load(ixeStandard, iprLog);
                standards.Add(standard);
            }
        }

        public IXmlElement Save(IXmlDocument ixdOwner)
        {
            IXmlElement ixeOut = ixdOwner.createElement("ExpectedResult");
            foreach (IStandard standard in standards) ixeOut.appendChild(standard.Save(ixdOwner));
            return ixeOut;
        }

        public void Add(IStandard istAdd)
        {
            standards.Add(istAdd);
        }

        public void Clear()
        {
            standards.Clear();
        }

        public void Remove(ref string sAlphaName, ref string sCompleteName)
        {
            standards.Remove(get_item(0, ref sAlphaName, ref sCompleteName));
        }

        // The standards of this collection that the given one also holds (by their names).
        public IStandardColl Select(IStandardColl ildSel)
        {
            CStandardCollStandIn selection = new CStandardCollStandIn();
            foreach (IStandard standard in standards)
            {
                string alphaName = standard.get_AlphaName(), completeName = standard.get_CompleteName();
                if (ildSel.get_item(0, ref alphaName, ref completeName) != null) selection.Add(standard);
            }
            return selection;
        }

        public void UpdateReferences(ITestElement iteOwner)
        {
        }

        public void PrintReport(IAnsurReport iarReport, IStandardColl iscSelection, object vKeyTranslationTable)
        {
            throw new System.NotSupportedException("The plug-in prints no standards through the core.");
        }

        public IEnumerator GetEnumerator()
        {
            return standards.GetEnumerator();
        }
    }
}
