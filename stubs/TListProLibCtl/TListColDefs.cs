// Declaration: the coclass interface TListColDefs, a grid's column definitions, which 017 names but
// does not declare; its default member, which the plug-in (021) uses as ColDefs(i). Stand-in: TListColDefsStandIn.
using System.Runtime.CompilerServices;

namespace TListProLibCtl
{
    public interface TListColDefs
    {
        [IndexerName("Item")]
        TListColDef this[object ValueName] { get; }
    }
}
