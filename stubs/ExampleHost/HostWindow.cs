// Example host: the host's window that a plug-in dialog docks into (IDialog.Dock takes its handle).
using System.Windows.Forms;

namespace ExampleHost
{
    public class HostWindow : Form
    {
        public HostWindow()
        {
            Text = "Example host";
            ClientSize = new System.Drawing.Size(800, 600);
        }

        public int HWnd
        {
            get { return (int)Handle.ToInt64(); }
        }
    }
}
