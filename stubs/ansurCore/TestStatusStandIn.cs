// Stand-in for the host core's test status of a setup (ITestStatus): the elements performed
// (registered) so far.
using System.Collections.Generic;
using AnsurTypeLib;

namespace ansurCore
{
    public class TestStatusStandIn : ITestStatus
    {
        internal readonly List<ITestElement> Performed = new List<ITestElement>();

        public int PerformedCount { get { return Performed.Count; } }
    }
}
