// Declaration: TListValue, the value held by a grid cell, which 017 names but nothing declares; the
// member the plug-in (021) uses. Stand-in: TListValueStandIn.
namespace TListProLibCtl
{
    public interface TListValue
    {
        object Value { get; set; }
    }
}
