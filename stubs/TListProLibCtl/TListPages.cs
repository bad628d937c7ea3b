// Declaration (no stand-in): the coclass interface TListPages of the list/grid control's type library,
// which 017 names but does not declare. It is ITListPages under the coclass's name.
using System.Runtime.InteropServices;

namespace TListProLibCtl
{
    [ComImport, Guid("A3FC171F-924C-11D5-8FE5-0004ACD846EA"), CoClass(typeof(TListPagesClass))]
    public interface TListPages : ITListPages
    {
    }
}
