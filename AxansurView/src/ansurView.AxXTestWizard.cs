/*
 * Hosts a COM test wizard control, passing through its background color and border flag and
 * forwarding Initialize and the highlighting calls. AttachInterfaces must first store the
 * _XTestWizard interface in ocx; every member checks it and throws InvalidActiveXStateException
 * while it is null. CreateSink connects an AxXTestWizardEventMulticaster to the control's
 * __XTestWizard event interface. That multicaster forwards no callbacks, so this wrapper exposes
 * no events.
 */
namespace AxansurView
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using stdole;

    [AxHost.ClsidAttribute("{845e580b-8334-11d4-bf79-0001029eef77}"), DesignTimeVisible(true)]
    public class AxXTestWizard : AxHostStandIn.AxHostBase
    {
        private ansurView._XTestWizard ocx;
        private AxXTestWizardEventMulticaster eventMulticaster;
        private ConnectionPointCookie cookie;
        
        public AxXTestWizard() : base("845e580b-8334-11d4-bf79-0001029eef77")
        {
        }

        /// <summary>
        /// The control keeps the color as a 32-bit unsigned OLE value; the getter converts it to a
        /// Color and the setter converts back through helpers inherited by the wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x68030001), ComAliasName("System.UInt32")]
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

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x68030000)]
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
        /// The array is passed by reference, so the control may replace the caller's array during
        /// the call.
        /// </summary>
        public virtual void Initialize(ref object[] asInfoText)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Initialize", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Initialize(ref asInfoText);
        }

        /// <summary>
        /// The parameterless form passes true, so it behaves exactly like HighLightAll(true).
        /// </summary>
        public virtual void HighLightAll()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("HighLightAll", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.HighLightAll(true);
        }

        public virtual void HighLightAll(bool fHighlight)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("HighLightAll", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.HighLightAll(fHighlight);
        }

        /// <summary>
        /// iItems is passed by reference, so the caller's array may be replaced by the control.
        /// </summary>
        public virtual void HighLightItem(ref object[] iItems)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("HighLightItem", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.HighLightItem(ref iItems);
        }

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxXTestWizardEventMulticaster(this);
                // Registers the multicaster as the control's event sink; errors are discarded,
                // which leaves cookie null.
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ansurView.__XTestWizard));
            }
            catch (Exception )
            {
            }
        }

        /// <summary>
        /// Any failure, including a null cookie from a failed CreateSink, is discarded.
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
                // A failed cast leaves ocx null, and the failure shows up later in the members
                // that need it.
                this.ocx = ((ansurView._XTestWizard)(this.GetOcx()));
            }
            catch (Exception )
            {
            }
        }
    }

    /// <summary>
    /// Implements the event interface with no callbacks; it only keeps the owning wrapper.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxXTestWizardEventMulticaster : ansurView.__XTestWizard
    {
        private AxXTestWizard parent;
        
        public AxXTestWizardEventMulticaster(AxXTestWizard parent)
        {
            this.parent = parent;
        }
    }
}
