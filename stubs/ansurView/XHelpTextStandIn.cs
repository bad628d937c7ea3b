// Stand-in for the ansurView library's help-text control (an ActiveX control; its CLSID is the Guid
// below): a label that shows the caption it is given. AxansurView.AxXHelpText hosts it through the
// ActiveX stand-in base (stubs/AxHostStandIn), which finds it by that CLSID.
namespace ansurView
{
    using System;
    using System.Drawing;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    [Guid("17EF4902-647E-11D4-BF79-0050DA3393D8")]
    [ClassInterface(ClassInterfaceType.None)]
    public class XHelpTextStandIn : Label, _XHelpText
    {
        public string get_Caption()
        {
            return Text;
        }

        public void set_Caption(ref string p0)
        {
            Text = p0;
        }

        public bool Border
        {
            get { return BorderStyle != BorderStyle.None; }
            set { BorderStyle = value ? BorderStyle.FixedSingle : BorderStyle.None; }
        }

        uint _XHelpText.BackColor
        {
            get { return unchecked((uint)ColorTranslator.ToOle(BackColor)); }
            set { BackColor = ColorTranslator.FromOle(unchecked((int)value)); }
        }

        /// <summary>
        /// Makes the control (its host, where it fills one) as high as its caption needs at its
        /// width, plus dy; gives that height.
        /// </summary>
        float _XHelpText.AutoSize(float dy)
        {
            Control sized = Dock == DockStyle.Fill && Parent != null ? Parent : this;
            using (Graphics g = CreateGraphics())
            {
                SizeF needed = g.MeasureString(Text, Font, Math.Max(1, ClientSize.Width));
                sized.Height = (int)Math.Ceiling(needed.Height + dy) + (sized.Height - ClientSize.Height);
            }
            return sized.Height;
        }
    }
}
