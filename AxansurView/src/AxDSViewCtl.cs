/*
 * Wraps a COM drop-down control for Windows Forms hosting. It passes through the Locked flag and
 * the text, and turns the control's Change, DropDown and KeyDown notifications into .NET events.
 * AttachInterfaces stores the control's interface in ocx. CreateSink then hands an
 * AxXDropDownEventMulticaster to a ConnectionPointCookie so the control calls back into it, and
 * DetachSink disconnects that cookie. Each multicaster callback builds its event arguments and
 * calls the matching RaiseOn method here, which runs the subscribed handlers.
 */
namespace AxansurView
{
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using stdole;

    /// <summary>
    /// The class id in the Clsid attribute matches the string given to the base constructor;
    /// DefaultEvent makes Change the event a designer wires by default.
    /// </summary>
    [DefaultEvent("Change"), AxHost.ClsidAttribute("{ee116245-948a-11d4-bf79-0001029eef77}"), DesignTimeVisible(true)]
    public class AxXDropDown : AxHostStandIn.AxHostBase
    {
        /// <summary>
        /// Null until AttachInterfaces casts the hosted object to _XDropDown, and it stays null if
        /// that cast throws; while it is null, every property and method below throws
        /// InvalidActiveXStateException.
        /// </summary>
        private ansurView._XDropDown ocx;
        private AxXDropDownEventMulticaster eventMulticaster;
        /// <summary>
        /// Connection to the control's event source, made in CreateSink and released in DetachSink;
        /// left null if connecting failed.
        /// </summary>
        private ConnectionPointCookie cookie;
        /// <summary>
        /// Subscriber lists for the three events, changed by the event accessors and read by the
        /// RaiseOn methods; null means no subscribers.
        /// </summary>
        private System.EventHandler changeHandler;
        private System.EventHandler dropDownHandler;
        private __XDropDown_KeyDownEventHandler keyDownHandler;
        
        public AxXDropDown() : base("ee116245-948a-11d4-bf79-0001029eef77")
        {
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x68030000)]
        public virtual bool Locked
        {
            get
            {
                if ((this.ocx == null))
                {
                    // The PropertyGet and PropertySet kinds let the exception tell a read apart
                    // from a write made before the control is attached.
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
            // Synchronized locks on this instance, so concurrent add and remove calls cannot lose
            // a handler while Combine builds the new list.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.changeHandler = ((System.EventHandler)(System.Delegate.Combine(this.changeHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                // Removing a handler that is not in the list leaves it unchanged; removing the
                // last one makes the field null again.
                this.changeHandler = ((System.EventHandler)(System.Delegate.Remove(this.changeHandler, value)));
            }
        }

        public event System.EventHandler DropDown
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.dropDownHandler = ((System.EventHandler)(System.Delegate.Combine(this.dropDownHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.dropDownHandler = ((System.EventHandler)(System.Delegate.Remove(this.dropDownHandler, value)));
            }
        }

        public event __XDropDown_KeyDownEventHandler KeyDownEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.keyDownHandler = ((__XDropDown_KeyDownEventHandler)(System.Delegate.Combine(this.keyDownHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.keyDownHandler = ((__XDropDown_KeyDownEventHandler)(System.Delegate.Remove(this.keyDownHandler, value)));
            }
        }

        /// <summary>
        /// Exposed as a method that calls the control's get_Text, so a missing control is reported
        /// with the MethodInvoke kind.
        /// </summary>
        public virtual string get_Text()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("get_Text", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_Text();
        }

        /// <summary>
        /// Needs ocx already set by AttachInterfaces; with ocx null the cookie cannot connect, the
        /// exception is discarded, and no Change, DropDown or KeyDown event reaches the handlers.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxXDropDownEventMulticaster(this);
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ansurView.__XDropDown));
            }
            catch (Exception )
            {
            }
        }

        /// <summary>
        /// Any exception from Disconnect is discarded, including the one raised when cookie is null
        /// because CreateSink never connected.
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
                // A failed cast is swallowed and leaves ocx null, so the failure surfaces later as
                // InvalidActiveXStateException.
                this.ocx = ((ansurView._XDropDown)(this.GetOcx()));
            }
            catch (Exception )
            {
            }
        }

        /// <summary>
        /// Called by the multicaster with this wrapper as sender, not the COM object; nothing
        /// happens when no one has subscribed.
        /// </summary>
        internal void RaiseOnChange(object sender, System.EventArgs e)
        {
            if ((this.changeHandler != null))
            {
                this.changeHandler(sender, e);
            }
        }

        internal void RaiseOnDropDown(object sender, System.EventArgs e)
        {
            if ((this.dropDownHandler != null))
            {
                this.dropDownHandler(sender, e);
            }
        }

        /// <summary>
        /// Handlers get the same event object that the multicaster reads back afterwards, so edits
        /// they make to its fields are returned to the control.
        /// </summary>
        internal void RaiseOnKeyDownEvent(object sender, __XDropDown_KeyDownEvent e)
        {
            if ((this.keyDownHandler != null))
            {
                this.keyDownHandler(sender, e);
            }
        }
    }

    public delegate void __XDropDown_KeyDownEventHandler(object sender, __XDropDown_KeyDownEvent e);

    /// <summary>
    /// Fields are public and writable so KeyDownEvent handlers can change the key code or shift
    /// state before they go back to the control.
    /// </summary>
    public class __XDropDown_KeyDownEvent
    {
        public short keyCode;
        public short shift;

        public __XDropDown_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// ClassInterfaceType.None means COM sees only the implemented __XDropDown interface, which is
    /// what the connection point calls into.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxXDropDownEventMulticaster : ansurView.__XDropDown
    {
        private AxXDropDown parent;

        public AxXDropDownEventMulticaster(AxXDropDown parent)
        {
            this.parent = parent;
        }

        public virtual void Change()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnChange(this.parent, e);
        }

        public virtual void DropDown()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnDropDown(this.parent, e);
        }

        /// <summary>
        /// keyCode and shift are copied into the event object, the handlers run, then the possibly
        /// edited values are written back; if a handler sets e.keyCode to 0, the control finds 0 in
        /// keyCode when this call returns.
        /// </summary>
        public virtual void KeyDown(ref short keyCode, ref short shift)
        {
            __XDropDown_KeyDownEvent e = new __XDropDown_KeyDownEvent(keyCode, shift);
            this.parent.RaiseOnKeyDownEvent(this.parent, e);
            keyCode = e.keyCode;
            shift = e.shift;
        }
    }
}
