// Stand-in for the host's XML element (IXmlElement) in the core's metron file: a System.Xml node.
// A missing attribute reads as Nothing; values are written in the invariant culture. FindFirst
// looks among the children, or, unless told False, among all descendants.
using System;
using System.Globalization;
using System.Xml;
using AnsurTypeLib;

namespace ansurCore
{
    public class MetronXmlElement : IXmlElement
    {
        private readonly MetronXmlFile owner;
        internal readonly XmlNode Node;

        internal MetronXmlElement(MetronXmlFile owner, XmlNode node)
        {
            this.owner = owner;
            Node = node;
        }

        public string tagName { get { return Node.Name; } }
        public string nodeName { get { return Node.Name; } }
        public string Text { get { return Node.InnerText; } set { Node.InnerText = value; } }
        public IXmlNodeList childNodes { get { return new MetronXmlNodeList(owner, Node.ChildNodes); } }
        public IXmlDocument ownerDocument { get { return owner; } }

        public string getAttribute(string name)
        {
            XmlAttribute attribute = Node.Attributes == null ? null : Node.Attributes[name];
            return attribute == null ? null : attribute.Value;
        }

        public void setAttribute(string name, object value)
        {
            ((XmlElement)Node).SetAttribute(name, Convert.ToString(value, CultureInfo.InvariantCulture));
        }

        public IXmlElement FindFirst(string tagName, object vRecursive)
        {
            bool recursive = vRecursive == null || vRecursive is System.Reflection.Missing || Convert.ToBoolean(vRecursive);
            XmlNode found = Node.SelectSingleNode((recursive ? ".//" : "") + tagName);
            return found == null ? null : new MetronXmlElement(owner, found);
        }

        public IXmlElement AppendTextElement(string tagName, object value)
        {
            IXmlElement element = owner.createElement(tagName);
            element.Text = Convert.ToString(value, CultureInfo.InvariantCulture);
            return appendChild(element);
        }

        public IXmlElement appendChild(IXmlElement newChild)
        {
            Node.AppendChild(((MetronXmlElement)newChild).Node);
            return newChild;
        }

        public bool hasChildNodes()
        {
            return Node.HasChildNodes;
        }

        public IXmlNodeList getElementsByTagName(string tagName)
        {
            return new MetronXmlNodeList(owner, ((XmlElement)Node).GetElementsByTagName(tagName));
        }
    }
}
