// Stand-in for the list/grid control's value object (TListValue): keeps the value it is given.
namespace TListProLibCtl
{
    public class TListValueStandIn : TListValue
    {
        public object Value { get; set; }
    }
}
