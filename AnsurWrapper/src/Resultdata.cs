/*
 * An abstract base that meets IResultData purely with abstract members, so subclasses supply all
 * result behavior, such as status, measurement count and lookup, reporting and XML persistence;
 * the class itself keeps no state.
 */
using System;
using AnsurTypeLib;

namespace AnsurWrapper
{
    public abstract class ResultData : IResultData
    {
        public abstract IDialog CreateDialog();

        public abstract bool HasDialog
        {
            get;
        }

        public abstract void Load(IXmlElement ixeIn, IProgress iprLog);

        public abstract int MTIID
        {
            get;
        }

        public abstract int MeasurementCount
        {
            get;
        }

        public abstract void PrintReport(IAnsurReport iarReport, ITestSetup itsSetup);

        public abstract IXmlElement Save(IXmlDocument ixdOwner);

        public abstract IServiceRecord ServiceRecord
        {
            get;
        }

        public abstract EResultStatus Status
        {
            get;
        }

        public abstract string get_Comment();

        /// <summary>
        /// Measurements are looked up by an untyped object key, so each subclass decides which
        /// kinds of key it accepts.
        /// </summary>
        public abstract IMeasurement get_Measurement(object vKey);

        public abstract void set_Comment(ref string commentString);
    }
}
