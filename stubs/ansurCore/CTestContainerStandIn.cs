// Stand-in for the host core's test container (CTestContainer): a test element that holds
// child elements in order (counted from 1), finds one by its id (also inside child containers),
// and saves, clones and enumerates them with itself.
using System.Collections;
using System.Collections.Generic;
using AnsurTypeLib;

namespace ansurCore
{
    public class CTestContainerStandIn : CTestElementStandIn, CTestContainer
    {
        private List<ITestElement> children = new List<ITestElement>();

        public int Count { get { return children.Count; } }

        public ITestElement get_item(int lIdx)
        {
            return children[lIdx - 1];
        }

        // The child goes after iteRelative, else last.
        public void Add(ITestElement iteChild, ITestElement iteRelative, EElementChildRelation ecrRelation)
        {
            children.Insert(iteRelative == null ? children.Count : children.IndexOf(iteRelative) + 1, iteChild);
            iteChild.Parent = this;
        }

        public ITestElement FindElement(int lElementID)
        {
            foreach (ITestElement child in children)
            {
                if (child.ID == lElementID) return child;
                ITestElement found = child is ITestContainer ? ((ITestContainer)child).FindElement(lElementID) : null;
                if (found != null) return found;
            }
            return null;
        }

        public void Remove(ITestElement iteRemove)
        {
            children.Remove(iteRemove);
        }

        public IEnumerator GetEnumerator()
        {
            return children.GetEnumerator();
        }

        public override ITestElement Clone()
        {
            CTestContainerStandIn clone = (CTestContainerStandIn)base.Clone();
            clone.children = new List<ITestElement>();
            foreach (ITestElement child in children) clone.Add(child.Clone(), null, EElementChildRelation.tltAfterChild);
            return clone;
        }

        public override IXmlElement Save(IXmlDocument ixdOwner, int lSaveMode)
        {
            IXmlElement ixeOut = base.Save(ixdOwner, lSaveMode);
            foreach (ITestElement child in children) ixeOut.appendChild(child.Save(ixdOwner, lSaveMode));
            return ixeOut;
        }
    }
}
