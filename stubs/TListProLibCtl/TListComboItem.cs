// Declaration (no stand-in): TListComboItem, an item of a grid cell's combo box list, which 017 and 004 name but nothing
// declares. Nothing here calls its members, so it declares none.
namespace TListProLibCtl
{
    public interface TListComboItem
    {
    }
}
