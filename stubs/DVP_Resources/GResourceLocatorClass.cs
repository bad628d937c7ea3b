// Stand-in for the resource library's locator: the library's icons are not here, so each icon
// is a blank 32x32 placeholder picture.
using System.Drawing;
using Microsoft.VisualBasic.Compatibility.VB6;

namespace DVP_Resources
{
    public class GResourceLocatorClass : GResourceLocator
    {
        public stdole.StdPicture RES_LoadIcon(EIconResourceID__ id)
        {
            using (Bitmap blank = new Bitmap(32, 32))
            {
                return new ImagePicture(blank, ImagePicture.PictureTypeIcon);
            }
        }
    }
}
