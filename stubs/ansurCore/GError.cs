// Declaration of the host core's GError coclass interface (the core's error object), with the
// member the plug-in calls. `New GError` makes the managed stand-in GErrorClass.
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ComImport, Guid("8771D1C7-91AB-4ECC-A474-4E32B2DCE207"), CoClass(typeof(GErrorClass))]
    public interface GError
    {
        void RaiseError(string sPlugInID, int lErrorNo, ref string sSource, AnsurTypeLib.__MIDL___MIDL_itf_Ansur_TypeLib_0118_0001 eKind,
            [Optional] ref object vParam1, [Optional] ref object vParam2, [Optional] ref object vParam3, [Optional] ref object vParam4, [Optional] ref object vParam5);
    }
}
