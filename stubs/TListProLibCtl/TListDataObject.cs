// Declaration (no stand-in): the coclass interface TListDataObject of the list/grid control's type library,
// which 017 names but does not declare. It is ITListDataObject under the coclass's name.
using System.Runtime.InteropServices;

namespace TListProLibCtl
{
    [ComImport, Guid("A3FC170A-924C-11D5-8FE5-0004ACD846EA"), CoClass(typeof(TListDataObjectClass))]
    public interface TListDataObject : ITListDataObject
    {
    }
}
