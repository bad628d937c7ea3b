// Declaration (no stand-in): TListRowDef, a grid row's definition, which 017 and 004 name but nothing
// declares. Nothing here calls its members, so it declares none.
namespace TListProLibCtl
{
    public interface TListRowDef
    {
    }
}
