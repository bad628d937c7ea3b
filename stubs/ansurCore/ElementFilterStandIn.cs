// Stand-in for the host core's filter of a test element (IElementFilter): which service record
// options the element's results take.
using AnsurTypeLib;

namespace ansurCore
{
    public class ElementFilterStandIn : IElementFilter
    {
        public EServiceRecordOption ServiceRecordOptions { get; set; }
    }
}
