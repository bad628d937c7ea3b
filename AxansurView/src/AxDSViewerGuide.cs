/*
 * Hosts a COM test guide settings control. Locked is passed through, Initialize hands the control
 * an ITestGuideSettings object, and the control's Change notification is raised as the Change
 * event. AttachInterfaces must set ocx before CreateSink can connect the
 * AxXTestGuideSettingsEventMulticaster. Its Change callback then calls RaiseOnChange here, which
 * invokes the subscribed handlers with this wrapper as sender.
 */
namespace AxansurView
{
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    [DefaultEvent("Change"), AxHost.ClsidAttribute("{8ada1dfd-a9a3-11d4-bf7a-0001029eef77}"), DesignTimeVisible(true)]
    public class AxXTestGuideSettings : AxHostStandIn.AxHostBase
    {
        private ansurView._XTestGuideSettings ocx;
        private AxXTestGuideSettingsEventMulticaster eventMulticaster;
        private ConnectionPointCookie cookie;
        /// <summary>
        /// Null while no handler is subscribed; RaiseOnChange skips the call in that case.
        /// </summary>
        private System.EventHandler changeHandler;
        
        public AxXTestGuideSettings() : base("8ada1dfd-a9a3-11d4-bf7a-0001029eef77")
        {
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x68030000)]
        public virtual bool Locked
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Locked", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Locked;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Locked", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Locked = value;
            }
        }

        public event System.EventHandler Change
        {
            // Locks on this instance so concurrent subscribe and unsubscribe calls do not
            // overwrite each other's delegate list.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.changeHandler = ((System.EventHandler)(System.Delegate.Combine(this.changeHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.changeHandler = ((System.EventHandler)(System.Delegate.Remove(this.changeHandler, value)));
            }
        }

        /// <summary>
        /// The settings object goes straight to the control; nothing here checks it for null.
        /// </summary>
        public virtual void Initialize(AnsurTypeLib.ITestGuideSettings itgSettings)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Initialize", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Initialize(itgSettings);
        }

        /// <summary>
        /// Without ocx the cookie cannot connect, the exception is discarded, and Change never
        /// fires.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxXTestGuideSettingsEventMulticaster(this);
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ansurView.__XTestGuideSettings));
            }
            catch (Exception )
            {
            }
        }

        /// <summary>
        /// Discards errors, including the null cookie left by a failed CreateSink.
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
                // A failed cast leaves ocx null, so Locked and Initialize throw
                // InvalidActiveXStateException from then on.
                this.ocx = ((ansurView._XTestGuideSettings)(this.GetOcx()));
            }
            catch (Exception )
            {
            }
        }

        internal void RaiseOnChange(object sender, System.EventArgs e)
        {
            if ((this.changeHandler != null))
            {
                this.changeHandler(sender, e);
            }
        }
    }

    [ClassInterface(ClassInterfaceType.None)]
    public class AxXTestGuideSettingsEventMulticaster : ansurView.__XTestGuideSettings
    {
        private AxXTestGuideSettings parent;

        public AxXTestGuideSettingsEventMulticaster(AxXTestGuideSettings parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// The control's Change notification carries no data, so an empty EventArgs is raised.
        /// </summary>
        public virtual void Change()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnChange(this.parent, e);
        }
    }
}
