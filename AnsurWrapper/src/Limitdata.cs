/*
 * An abstract base that meets ILimitData purely with abstract members, so it keeps no state or
 * logic and each concrete subclass supplies all limit behavior, including standards, reporting and
 * XML persistence through Save and Load.
 */
using System;
using AnsurTypeLib;

namespace AnsurWrapper
{
    public abstract class LimitData : ILimitData
    {
        public abstract ILimitData Clone();

        public abstract IDialog CreateDialog();

        public abstract IStandard CreateStandard(ref string alphaName, ref string completeName);

        public abstract IStandardColl FindFailedStandards(IMeasurement measurement, IStandardColl standardColl);

        public abstract bool HasDialog { get; }

        public abstract void Load(IXmlElement xmlObject, IProgress progress);

        public abstract ITestElement Owner { get; }

        public abstract void PrintReport(IAnsurReport report, ITestSetup testSetup);

        public abstract IXmlElement Save(IXmlDocument xmlDocument);

        public abstract IStandardColl Standards { get; }

        public abstract void UpdateLimits(IProgress progress);

        /// <summary>
        /// Description is exposed as a get_/set_ method pair rather than a C# property, and the
        /// setter takes its value by ref.
        /// </summary>
        public abstract string get_Description();

        public abstract void set_Description(ref string commentString);
    }
}
