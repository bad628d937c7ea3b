// Declaration (no stand-in): the coclass interface TListReport of the list/grid control's type library,
// which 017 names but does not declare. It is ITListReport under the coclass's name.
using System.Runtime.InteropServices;

namespace TListProLibCtl
{
    [ComImport, Guid("A3FC171B-924C-11D5-8FE5-0004ACD846EA"), CoClass(typeof(TListReportClass))]
    public interface TListReport : ITListReport
    {
    }
}
