/*
 * Hosts a COM RTF test wizard control, passing through its background color, border flag and
 * window handle, and an Initialize call that takes the info text. AttachInterfaces stores the
 * control's _XTestWizardRTF interface in ocx, and every member throws InvalidActiveXStateException
 * until that has happened. CreateSink connects an AxXTestWizardRTFEventMulticaster to the
 * control's __XTestWizardRTF event interface. The multicaster defines no callbacks, so this
 * wrapper raises no events of its own.
 */
namespace AxansurView
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    [AxHost.ClsidAttribute("{03d6f9e3-bcff-11d5-9b30-0050da3393d8}"), DesignTimeVisible(true)]
    public class AxXTestWizardRTF : AxHostStandIn.AxHostBase
    {
        private ansurView._XTestWizardRTF ocx;
        private AxXTestWizardRTFEventMulticaster eventMulticaster;
        private ConnectionPointCookie cookie;
        
        public AxXTestWizardRTF() : base("03d6f9e3-bcff-11d5-9b30-0050da3393d8")
        {
        }

        /// <summary>
        /// The control keeps the color as a 32-bit unsigned OLE value; the getter converts it to a
        /// Color and the setter converts back, both through helpers inherited by the wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x68030002), ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color CtlBackColor
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CtlBackColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.BackColor);
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CtlBackColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BackColor = GetOleColorFromColor(value);
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x68030001)]
        public virtual bool Border
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Border", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Border;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Border", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Border = value;
            }
        }

        /// <summary>
        /// Read-only and hidden from the property browser; the control's window handle comes back
        /// as an int, not an IntPtr.
        /// </summary>
        [Browsable(false), ComAliasName("System.Int32"), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x68030000)]
        public virtual int hWnd
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.hWnd;
            }
        }

        /// <summary>
        /// sInfoText is passed by reference, so after the call the caller's string holds whatever
        /// value the control left in it.
        /// </summary>
        public virtual void Initialize(ref string sInfoText)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Initialize", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Initialize(ref sInfoText);
        }

        /// <summary>
        /// Relies on ocx from AttachInterfaces; if connecting fails the exception is discarded and
        /// cookie stays null.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxXTestWizardRTFEventMulticaster(this);
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ansurView.__XTestWizardRTF));
            }
            catch (Exception )
            {
            }
        }

        /// <summary>
        /// Errors from Disconnect are discarded, including the null cookie left when CreateSink
        /// failed.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (Exception )
            {
            }
        }

        protected override void AttachInterfaces()
        {
            try
            {
                // A failed cast leaves ocx null and is not reported here; later member calls throw
                // instead.
                this.ocx = ((ansurView._XTestWizardRTF)(this.GetOcx()));
            }
            catch (Exception )
            {
            }
        }
    }

    /// <summary>
    /// Implements the control's event interface with no callbacks of its own; it only keeps a
    /// reference to the owning wrapper.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxXTestWizardRTFEventMulticaster : ansurView.__XTestWizardRTF
    {
        private AxXTestWizardRTF parent;

        public AxXTestWizardRTFEventMulticaster(AxXTestWizardRTF parent)
        {
            this.parent = parent;
        }
    }
}
