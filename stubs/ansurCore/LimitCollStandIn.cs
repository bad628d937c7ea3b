// Stand-in for the host core's limit collection (ILimitColl) of a standard: the standard's own
// list of limits, counted from 1.
using System.Collections;
using System.Collections.Generic;
using AnsurTypeLib;

namespace ansurCore
{
    public class LimitCollStandIn : ILimitColl
    {
        private readonly List<ILimit> limits;

        public LimitCollStandIn(List<ILimit> limits)
        {
            this.limits = limits;
        }

        public int Count { get { return limits.Count; } }

        public ILimit this[int lIdx] { get { return limits[lIdx - 1]; } }

        public void Clear() { limits.Clear(); }

        public IEnumerator GetEnumerator() { return limits.GetEnumerator(); }
    }
}
