// Stand-in for the host's XML node list (IXmlNodeList) in the core's metron file: a System.Xml
// node list, counted from 0.
using System.Xml;
using AnsurTypeLib;

namespace ansurCore
{
    public class MetronXmlNodeList : IXmlNodeList
    {
        private readonly MetronXmlFile owner;
        private readonly XmlNodeList nodes;

        internal MetronXmlNodeList(MetronXmlFile owner, XmlNodeList nodes)
        {
            this.owner = owner;
            this.nodes = nodes;
        }

        public int length { get { return nodes.Count; } }

        public IXmlElement item(int index)
        {
            return new MetronXmlElement(owner, nodes[index]);
        }
    }
}
