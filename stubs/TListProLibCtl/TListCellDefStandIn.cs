// Stand-in for the list/grid control's cell definition (TListCellDef): keeps the tag, font, colours
// and alignment it is given; its text is the text of the value of the item or cell it belongs to.
using System;

namespace TListProLibCtl
{
    public class TListCellDefStandIn : TListCellDef
    {
        private readonly TListValue value;
        private readonly TListFontStandIn font = new TListFontStandIn();

        public TListCellDefStandIn(TListValue value)
        {
            this.value = value;
        }

        public object Tag { get; set; }

        public string Text
        {
            get { return value == null ? "" : Convert.ToString(value.Value); }
        }

        public object Font
        {
            get { return font; }
        }

        /// <summary>OLE colours; null until given.</summary>
        public int? Back { get; private set; }

        public int? Fore { get; private set; }

        public int BackColor
        {
            get { return Back.GetValueOrDefault(); }
            set { Back = value; }
        }

        public int ForeColor
        {
            get { return Fore.GetValueOrDefault(); }
            set { Fore = value; }
        }

        /// <summary>Null until given.</summary>
        public ETextAlignment? Alignment { get; private set; }

        public ETextAlignment TextAlignment
        {
            get { return Alignment.GetValueOrDefault(ETextAlignment.TLTEXTALIGNMENT_LEFT_CENTER); }
            set { Alignment = value; }
        }
    }
}
