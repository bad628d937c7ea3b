// Declaration (no stand-in): TListEditingChangeInfo, what an edit in progress changes (ItemEditingChange/GridCellEditingChange), which 017 and 004 name but nothing
// declares. Nothing here calls its members, so it declares none.
namespace TListProLibCtl
{
    public interface TListEditingChangeInfo
    {
    }
}
