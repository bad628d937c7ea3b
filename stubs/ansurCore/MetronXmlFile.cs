// Stand-in for the host core's metron file (what GMetronXML.CreateMetronFile makes): the host's
// XML document (IXmlDocument) over System.Xml, which Load reads from a file.
using System.Xml;
using AnsurTypeLib;

namespace ansurCore
{
    public class MetronXmlFile : IXmlMetronFile, IXmlDocument
    {
        internal readonly XmlDocument Document = new XmlDocument();

        public void Load(string fileName)
        {
            Document.Load(fileName);
        }

        public IXmlElement createElement(string tagName)
        {
            return new MetronXmlElement(this, Document.CreateElement(tagName));
        }

        public IXmlElement documentElement
        {
            get { return Document.DocumentElement == null ? null : new MetronXmlElement(this, Document.DocumentElement); }
        }
    }
}
