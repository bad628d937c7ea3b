// Stand-in for the ansurView library's limit view (an ActiveX control; its CLSID is the Guid below):
// it lists the limits defined on it (key, caption, units, operands) and keeps the limit data it is
// shown or initialized with, and hands both back (DefinedLimit, LimitData). Its ICustomControl (from
// GetICustom) is the view itself, and it is the coclass of XLimitView. AxansurView.AxXLimitView hosts
// it through the ActiveX stand-in base (stubs/AxHostStandIn), which finds it by that CLSID.
namespace ansurView
{
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    [Guid("17EF4931-647E-11D4-BF79-0050DA3393D8")]
    [ClassInterface(ClassInterfaceType.None)]
    public class XLimitViewStandIn : UserControl, XLimitView, AnsurTypeLib.ICustomControl
    {
        private readonly ListView limits = new ListView();
        private readonly Label help = new Label();

        public XLimitViewStandIn()
        {
            limits.View = View.Details;
            limits.FullRowSelect = true;
            limits.Dock = DockStyle.Fill;
            limits.Columns.Add("Limit", 200);
            limits.Columns.Add("Units", 150);
            limits.Columns.Add("Operands", 150);
            help.Dock = DockStyle.Bottom;
            help.Visible = false;
            Controls.Add(limits);
            Controls.Add(help);
        }

#pragma warning disable 0067 // The stand-in has no editing, so no unit changes or removals to tell of.
        public event __XLimitView_UnitChangedEventHandler UnitChanged;

        public event __XLimitView_LimitRemovedEventHandler LimitRemoved;
#pragma warning restore 0067

        /// <summary>The limit data last shown or given to Initialize.</summary>
        public AnsurTypeLib.ILimitData LimitData { get; private set; }

        public AnsurTypeLib.ICallBack CallBack { get; set; }

        public bool Locked { get; set; }

        public int hWnd
        {
            get { return Handle.ToInt32(); }
        }

        /// <summary>The caption, unit list and operand list defined for the key, or null.</summary>
        public string[] DefinedLimit(string sKey)
        {
            ListViewItem row = limits.Items[sKey];
            return row == null ? null : new[] { row.Text, row.SubItems[1].Text, row.SubItems[2].Text };
        }

        public void ShowLimitData(AnsurTypeLib.ILimitData ildLimits)
        {
            LimitData = ildLimits;
        }

        public void DefineLimit(ref string sKey, ref string sCaption, ref string sUnitList, ref string sOpList)
        {
            limits.Items.RemoveByKey(sKey);
            ListViewItem row = limits.Items.Add(sKey, sCaption, -1);
            row.SubItems.Add(sUnitList);
            row.SubItems.Add(sOpList);
        }

        public void DisplayHelp(bool fVisible = false, string sHelptxt = "")
        {
            help.Text = sHelptxt;
            help.Visible = fVisible;
        }

        public void EnableLimits(bool fHighLimit = true, bool fLowLimit = true)
        {
        }

        public void ClearKeys()
        {
            limits.Items.Clear();
        }

        public void DisplayMenu(bool fDisplayMenu = false)
        {
        }

        public AnsurTypeLib.ICustomControl GetICustom()
        {
            return this;
        }

        public void Initialize(object vInData)
        {
            LimitData = vInData as AnsurTypeLib.ILimitData;
        }

        public void SetFocus()
        {
            Focus();
        }
    }
}
