// Stand-in for the host core's window data (CWindowData): Store takes the place (bounds and
// state) of the window whose handle it is given, Apply puts the stored place back on a window.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace ansurCore
{
    public class CWindowDataStandIn : CWindowData
    {
        private Rectangle? bounds;
        private FormWindowState state;

        public void Apply(object vWnd)
        {
            Form form = Control.FromHandle(new IntPtr(Convert.ToInt32(vWnd))) as Form;
            if (form == null || bounds == null) return;
            form.WindowState = FormWindowState.Normal;
            form.Bounds = bounds.Value;
            form.WindowState = state;
        }

        public void Store(object vWnd)
        {
            Form form = Control.FromHandle(new IntPtr(Convert.ToInt32(vWnd))) as Form;
            if (form == null) return;
            bounds = form.WindowState == FormWindowState.Normal ? form.Bounds : form.RestoreBounds;
            state = form.WindowState;
        }
    }
}
