/*
 * Hosts a COM element-info control that displays an IElementInfo object. It passes through Locked
 * and the read-only window handle, and forwards InitLng and DisplayElement. Three control
 * notifications become .NET events: NameChange with a name string, Change with no data, and
 * ShortCutKey with a key code and shift mask. Each one goes from the control into the
 * AxXElementInfoEventMulticaster connected in CreateSink, then to the RaiseOn methods here and on
 * to the subscribed handlers. AttachInterfaces must set ocx before any member or the sink
 * connection works.
 */
namespace AxansurView
{
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    /// <summary>
    /// DefaultEvent names NameChange, so a designer wires that event by default rather than Change.
    /// </summary>
    [DefaultEvent("NameChange"), AxHost.ClsidAttribute("{03d6f9c5-bcff-11d5-9b30-0050da3393d8}"), DesignTimeVisible(true)]
    public class AxXElementInfo : AxHostStandIn.AxHostBase
    {
        /// <summary>
        /// Null until AttachInterfaces succeeds; every property and method checks it and throws
        /// InvalidActiveXStateException while it is null.
        /// </summary>
        private ansurView._XElementInfo ocx;
        private AxXElementInfoEventMulticaster eventMulticaster;
        private ConnectionPointCookie cookie;
        /// <summary>
        /// One delegate list per event; each is null until its first subscription and is changed
        /// only inside the synchronized accessors.
        /// </summary>
        private __XElementInfo_NameChangeEventHandler nameChangeHandler;
        private System.EventHandler changeHandler;
        private __XElementInfo_ShortCutKeyEventHandler shortCutKeyHandler;
        
        public AxXElementInfo() : base("03d6f9c5-bcff-11d5-9b30-0050da3393d8")
        {
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x68030001)]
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

        /// <summary>
        /// Browsable(false) hides the handle from the property browser; the control reports it as a
        /// 32-bit int.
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

        public event __XElementInfo_NameChangeEventHandler NameChange
        {
            // MethodImplOptions.Synchronized takes a lock on this instance for each accessor, so
            // Combine and Remove always work on a consistent list.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.nameChangeHandler = ((__XElementInfo_NameChangeEventHandler)(System.Delegate.Combine(this.nameChangeHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.nameChangeHandler = ((__XElementInfo_NameChangeEventHandler)(System.Delegate.Remove(this.nameChangeHandler, value)));
            }
        }

        public event System.EventHandler Change
        {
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

        public event __XElementInfo_ShortCutKeyEventHandler ShortCutKey
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.shortCutKeyHandler = ((__XElementInfo_ShortCutKeyEventHandler)(System.Delegate.Combine(this.shortCutKeyHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.shortCutKeyHandler = ((__XElementInfo_ShortCutKeyEventHandler)(System.Delegate.Remove(this.shortCutKeyHandler, value)));
            }
        }

        /// <summary>
        /// Takes no arguments and passes straight through once the control is attached.
        /// </summary>
        public virtual void InitLng()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("InitLng", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.InitLng();
        }

        /// <summary>
        /// ieiInfo is handed to the control as it is; nothing here checks it for null.
        /// </summary>
        public virtual void DisplayElement(AnsurTypeLib.IElementInfo ieiInfo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("DisplayElement", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DisplayElement(ieiInfo);
        }

        /// <summary>
        /// Uses ocx, so AttachInterfaces must have run; if the connection fails the exception is
        /// discarded and none of the three events fire.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxXElementInfoEventMulticaster(this);
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ansurView.__XElementInfo));
            }
            catch (Exception )
            {
            }
        }

        /// <summary>
        /// Swallows failures, including the null cookie left when CreateSink did not connect.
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
                // A failed cast leaves ocx null rather than throwing here.
                this.ocx = ((ansurView._XElementInfo)(this.GetOcx()));
            }
            catch (Exception )
            {
            }
        }

        /// <summary>
        /// The handlers share one event object, and the multicaster reads sName back from it after
        /// this returns.
        /// </summary>
        internal void RaiseOnNameChange(object sender, __XElementInfo_NameChangeEvent e)
        {
            if ((this.nameChangeHandler != null))
            {
                this.nameChangeHandler(sender, e);
            }
        }

        internal void RaiseOnChange(object sender, System.EventArgs e)
        {
            if ((this.changeHandler != null))
            {
                this.changeHandler(sender, e);
            }
        }

        internal void RaiseOnShortCutKey(object sender, __XElementInfo_ShortCutKeyEvent e)
        {
            if ((this.shortCutKeyHandler != null))
            {
                this.shortCutKeyHandler(sender, e);
            }
        }
    }

    public delegate void __XElementInfo_NameChangeEventHandler(object sender, __XElementInfo_NameChangeEvent e);

    /// <summary>
    /// The field is writable so NameChange handlers can replace the name before it goes back to the
    /// control.
    /// </summary>
    public class __XElementInfo_NameChangeEvent
    {
        public string sName;

        public __XElementInfo_NameChangeEvent(string sName)
        {
            this.sName = sName;
        }
    }

    public delegate void __XElementInfo_ShortCutKeyEventHandler(object sender, __XElementInfo_ShortCutKeyEvent e);

    /// <summary>
    /// The fields are writable, but the multicaster does not copy them back, so edits made by
    /// handlers stay on the .NET side.
    /// </summary>
    public class __XElementInfo_ShortCutKeyEvent
    {
        public short iKeyCode;
        public short iShiftMask;

        public __XElementInfo_ShortCutKeyEvent(short iKeyCode, short iShiftMask)
        {
            this.iKeyCode = iKeyCode;
            this.iShiftMask = iShiftMask;
        }
    }

    [ClassInterface(ClassInterfaceType.None)]
    public class AxXElementInfoEventMulticaster : ansurView.__XElementInfo
    {
        private AxXElementInfo parent;

        public AxXElementInfoEventMulticaster(AxXElementInfo parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// sName arrives by reference and handler edits to e.sName are written back; if the control
        /// passes "A" and a handler sets e.sName to "B", the control sees "B" after the call.
        /// </summary>
        public virtual void NameChange(ref string sName)
        {
            __XElementInfo_NameChangeEvent e = new __XElementInfo_NameChangeEvent(sName);
            this.parent.RaiseOnNameChange(this.parent, e);
            sName = e.sName;
        }

        public virtual void Change()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnChange(this.parent, e);
        }

        /// <summary>
        /// The parameters are by value, so handlers only observe the key; nothing they change
        /// reaches the control.
        /// </summary>
        public virtual void ShortCutKey(short iKeyCode, short iShiftMask)
        {
            __XElementInfo_ShortCutKeyEvent e = new __XElementInfo_ShortCutKeyEvent(iKeyCode, iShiftMask);
            this.parent.RaiseOnShortCutKey(this.parent, e);
        }
    }
}
