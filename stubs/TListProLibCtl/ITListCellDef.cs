// Declaration: ITListCellDef, the look and data of a list item or grid cell, which 017 and the
// plug-in (021) name but nothing declares; only the members the callers use. Stand-in: TListCellDefStandIn.
namespace TListProLibCtl
{
    public interface ITListCellDef
    {
        /// <summary>Any value the caller keeps with the item or cell.</summary>
        object Tag { get; set; }
    }
}
