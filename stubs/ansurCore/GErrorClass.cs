// Stand-in for the host core's error object (GError). RaiseError raises the error to the caller
// as the core does: a COMException with the error number, its source the given one (else the
// plug-in). No error texts ship here, so the message names the plug-in, number and kind.
using System.Runtime.InteropServices;

namespace ansurCore
{
    public class GErrorClass : GError
    {
        public void RaiseError(string sPlugInID, int lErrorNo, ref string sSource, AnsurTypeLib.__MIDL___MIDL_itf_Ansur_TypeLib_0118_0001 eKind,
            ref object vParam1, ref object vParam2, ref object vParam3, ref object vParam4, ref object vParam5)
        {
            throw new COMException(string.Format("{0}: error {1} ({2})", sPlugInID, lErrorNo, eKind), lErrorNo) { Source = sSource ?? sPlugInID };
        }
    }
}
