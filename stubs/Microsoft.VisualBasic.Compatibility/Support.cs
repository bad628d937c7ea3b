// Stand-in for the compatibility library's VB6.Support module: Format, the twips/pixels
// conversions at the screen's resolution, and an image as a stdole picture. A Visual Basic
// module, so callers reach its members as VB6.X as well as VB6.Support.X.
using System;
using System.Drawing;
using Microsoft.VisualBasic.CompilerServices;

namespace Microsoft.VisualBasic.Compatibility.VB6
{
    [StandardModule]
    public sealed class Support
    {
        private Support() { }

        public static string Format(object expression, string style = "")
        {
            return Strings.Format(expression, style);
        }

        private static SizeF ScreenDpi()
        {
            using (Graphics graphics = Graphics.FromHwnd(IntPtr.Zero))
            {
                return new SizeF(graphics.DpiX, graphics.DpiY);
            }
        }

        public static double TwipsToPixelsX(double x) => x * ScreenDpi().Width / 1440.0;

        public static double TwipsToPixelsY(double y) => y * ScreenDpi().Height / 1440.0;

        public static double PixelsToTwipsX(double x) => x * 1440.0 / ScreenDpi().Width;

        public static double PixelsToTwipsY(double y) => y * 1440.0 / ScreenDpi().Height;

        public static stdole.IPictureDisp ImageToIPictureDisp(Image image)
        {
            return image == null ? null : new ImagePicture(image, ImagePicture.PictureTypeBitmap);
        }
    }
}
