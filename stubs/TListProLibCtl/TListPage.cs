// Declaration (no stand-in): TListPage, a printed page (BeginPage/PreparePage/EndPage), which 017 and 004 name but nothing
// declares. Nothing here calls its members, so it declares none.
namespace TListProLibCtl
{
    public interface TListPage
    {
    }
}
