// Stand-in for the host core's description of a test element (IElementInfo): its name and its
// description (empty until the host sets one, as a test element's saved XML holds it).
using AnsurTypeLib;

namespace ansurCore
{
    public class ElementInfoStandIn : IElementInfo
    {
        public string Name { get; set; }
        public string Description { get; set; } = "";
    }
}
