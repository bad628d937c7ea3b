// Stand-in for an OLE picture object (stdole.StdPicture): holds the System.Drawing.Image that
// AxHostBase.GetIPictureFromPicture was given and hands it back through GetPictureFromIPicture.
namespace AxHostStandIn
{
    using System;
    using System.Drawing;

    internal class PictureStandIn : stdole.StdPicture
    {
        // OLE picture types.
        private const short PICTYPE_BITMAP = 1;
        private const short PICTYPE_ICON = 3;

        private readonly Image image;

        public PictureStandIn(Image image)
        {
            this.image = image;
        }

        public Image Image
        {
            get { return image; }
        }

        public int Handle
        {
            get { throw new NotSupportedException("No GDI handles here."); }
        }

        public int hPal { get; set; }

        public short Type
        {
            get { return image is Bitmap ? PICTYPE_BITMAP : PICTYPE_ICON; }
        }

        // Width and Height in HIMETRIC (0.01 mm), as OLE pictures give them.
        public int Width
        {
            get { return (int)Math.Round(image.Width * 2540.0 / image.HorizontalResolution); }
        }

        public int Height
        {
            get { return (int)Math.Round(image.Height * 2540.0 / image.VerticalResolution); }
        }

        public void Render(int hdc, int x, int y, int cx, int cy, int xSrc, int ySrc, int cxSrc, int cySrc, IntPtr prcWBounds)
        {
            using (Graphics g = Graphics.FromHdc(new IntPtr(hdc)))
            {
                g.DrawImage(image, new Rectangle(x, y, cx, cy));
            }
        }
    }
}
