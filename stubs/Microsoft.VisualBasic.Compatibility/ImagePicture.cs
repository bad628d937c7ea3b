// Stand-in for an OLE picture object (stdole's StdPicture, whose class can't be made here): a
// System.Drawing image with a GDI+ bitmap or icon handle, as the OLE picture types 1 and 3.
// OLE handles are 32-bit; Mono's GDI+ handles are 64-bit pointers to its image, so on Mono the
// handle is a copy of that image record in the low 2 GB, which GDI+ reads (Icon.FromHandle) as
// it reads the original.
using System;
using System.Drawing;
using System.Runtime.InteropServices;

namespace Microsoft.VisualBasic.Compatibility.VB6
{
    public class ImagePicture : stdole.StdPicture, stdole.IPictureDisp
    {
        public const short PictureTypeBitmap = 1;
        public const short PictureTypeIcon = 3;

        private readonly Bitmap bitmap;
        private readonly short type;
        private IntPtr handle;

        public ImagePicture(Image image, short pictureType)
        {
            bitmap = new Bitmap(image);
            type = pictureType;
        }

        public Image Image => bitmap;

        public int Handle
        {
            get
            {
                if (handle == IntPtr.Zero)
                {
                    handle = type == PictureTypeIcon ? bitmap.GetHicon() : bitmap.GetHbitmap();
                    if (handle.ToInt64() > int.MaxValue) handle = LowCopy(handle);
                }
                return (int)handle.ToInt64();
            }
        }

        private static IntPtr LowCopy(IntPtr record)
        {
            int size = (int)malloc_usable_size(record);
            IntPtr low = mmap(IntPtr.Zero, (UIntPtr)(uint)size, 3 /* read, write */, 0x62 /* private, anonymous, 32-bit */, -1, IntPtr.Zero);
            byte[] bytes = new byte[size];
            Marshal.Copy(record, bytes, 0, size);
            Marshal.Copy(bytes, 0, low, size);
            return low;
        }

        [DllImport("libc")]
        private static extern UIntPtr malloc_usable_size(IntPtr pointer);

        [DllImport("libc")]
        private static extern IntPtr mmap(IntPtr address, UIntPtr length, int protection, int flags, int fd, IntPtr offset);

        public int hPal { get; set; }

        public short Type => type;

        // OLE pictures measure in HIMETRIC (0.01 mm).
        public int Width => (int)Math.Round(bitmap.Width * 2540.0 / 96);

        public int Height => (int)Math.Round(bitmap.Height * 2540.0 / 96);

        public void Render(int hdc, int x, int y, int cx, int cy, int xSrc, int ySrc, int cxSrc, int cySrc, IntPtr prcWBounds)
        {
            using (Graphics graphics = Graphics.FromHdc(new IntPtr(hdc)))
            {
                graphics.DrawImage(bitmap, new Rectangle(x, y, cx, cy), xSrc * 96f / 2540, ySrc * 96f / 2540, cxSrc * 96f / 2540, cySrc * 96f / 2540, GraphicsUnit.Pixel);
            }
        }
    }
}
