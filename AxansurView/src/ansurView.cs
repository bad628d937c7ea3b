/*
 * Wraps four ActiveX controls from the ansurView COM library as Windows Forms host controls, each
 * paired with an event multicaster class that the COM control calls back into. Each wrapper holds
 * a typed reference to its COM control in an ocx field, which AttachInterfaces fills. Every public
 * property and method forwards to that reference and throws InvalidActiveXStateException while it
 * is null. CreateSink builds the multicaster and connects it through a ConnectionPointCookie; the
 * multicaster turns each COM event call into an event-argument object and passes it to the
 * wrapper's internal RaiseOn method, which invokes the handlers added through the public event.
 * AttachInterfaces therefore has to have run before CreateSink can connect anything, and
 * DetachSink later disconnects through the stored cookie.
 */
namespace AxansurView
{


    /// <summary>
    /// Host for the subclassing COM control. DefaultEvent makes WndProc the event a designer wires
    /// by default, and ClsidAttribute names the COM class to create.
    /// </summary>
    [System.ComponentModel.DefaultEvent("WndProc")]
    [System.Windows.Forms.AxHost.ClsidAttribute("{17ef4911-647e-11d4-bf79-0050da3393d8}")]
    [System.ComponentModel.DesignTimeVisible(true)]
    public class AxXSubClasser : AxHostStandIn.AxHostBase
    {
        /// <summary>
        /// Typed interface of the hosted COM control. It stays null until AttachInterfaces
        /// succeeds, and every forwarding member checks it before use.
        /// </summary>
        private ansurView._XSubClasser ocx = null;
        /// <summary>
        /// Sink object handed to the connection point; it is replaced each time CreateSink runs.
        /// </summary>
        private AxXSubClasserEventMulticaster eventMulticaster = null;
        /// <summary>
        /// Connection created in CreateSink and closed in DetachSink; it stays null if the
        /// connection was never made.
        /// </summary>
        private ConnectionPointCookie cookie = null;

        /// <summary>
        /// Passes the same CLSID as the ClsidAttribute, written without braces, to the base class.
        /// </summary>
        public AxXSubClasser() : base("17ef4911-647e-11d4-bf79-0050da3393d8") {}

        /// <summary>
        /// Browsable(false) keeps hWnd out of the property grid, and Hidden stops the designer from
        /// writing it into generated code. ComAliasName records the COM type as System.Int32.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1745027072)]
        [System.Runtime.InteropServices.ComAliasName("System.Int32")]
        public virtual int hWnd
        {
            get
            {
                // Each wrapper member begins with this null check; the exception names the member
                // and whether it was a get, a set or a method call.
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("hWnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.hWnd;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("hWnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.hWnd = value;
            }
        }

        /// <summary>
        /// The custom accessors keep handlers in wndProcHandler. Synchronized locks on the
        /// instance, so concurrent add and remove calls cannot overwrite each other's combined
        /// delegate. Removing the last handler leaves null, which RaiseOnWndProc checks for.
        /// </summary>
        public event __XSubClasser_WndProcEventHandler WndProc
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.wndProcHandler = (__XSubClasser_WndProcEventHandler)System.Delegate.Combine(this.wndProcHandler, value);
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.wndProcHandler = (__XSubClasser_WndProcEventHandler)System.Delegate.Remove(this.wndProcHandler, value);
            }
        }

        /// <summary>
        /// Combined delegate behind WndProc; null while no handler is attached.
        /// </summary>
        private __XSubClasser_WndProcEventHandler wndProcHandler;

        /// <summary>
        /// Reads the COM control's value for message number iMessage. Together with set_Messages
        /// this exposes one setting keyed by the message number.
        /// </summary>
        public virtual bool get_Messages(int iMessage)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_Messages", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_Messages(iMessage);
        }

        /// <summary>
        /// Stores param0 as the setting for message number iMessage on the COM control.
        /// </summary>
        public virtual void set_Messages(int iMessage, bool param0)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_Messages", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_Messages(iMessage, param0);
        }

        /// <summary>
        /// All three arguments are passed by ref, so any value the COM control writes into them
        /// reaches the caller's variables. The int result comes straight from the control.
        /// </summary>
        public virtual int CallWndProc(ref int msg, ref int wParam, ref int lParam)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CallWndProc", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CallWndProc(ref msg, ref wParam, ref lParam);
        }

        /// <summary>
        /// Creates the sink and connects it to the control's __XSubClasser event interface using
        /// ocx, so it only connects after AttachInterfaces has set ocx. Any exception is swallowed:
        /// cookie then keeps its previous value and no events are raised.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                eventMulticaster = new AxXSubClasserEventMulticaster(this);
                cookie = new ConnectionPointCookie(this.ocx, eventMulticaster, typeof(ansurView.__XSubClasser));
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Disconnects the sink. If CreateSink never set cookie, the call throws
        /// NullReferenceException, which the catch drops, so detaching does nothing in that case.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Casts the object returned by GetOcx to the typed interface. If the cast fails, the
        /// exception is dropped and ocx stays null, so every member afterwards throws
        /// InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = ((ansurView._XSubClasser)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Called by the multicaster with the wrapper as sender. Handlers run in the order they
        /// were added, and nothing happens when none is attached.
        /// </summary>
        internal void RaiseOnWndProc(object sender, __XSubClasser_WndProcEvent e)
        {
            if ((this.wndProcHandler != null))
            {
                this.wndProcHandler(sender, e);
            }
        }
    }

    /// <summary>
    /// Delegate for WndProc. The argument is a class rather than a value type, so handlers can
    /// change its fields and the multicaster can read those changes back.
    /// </summary>
    public delegate void __XSubClasser_WndProcEventHandler(object sender, __XSubClasser_WndProcEvent e);

    /// <summary>
    /// Mutable carrier for one message. Handlers may overwrite any of the four fields, and
    /// AxXSubClasserEventMulticaster.WndProc copies all four back into the COM control's ref
    /// arguments.
    /// </summary>
    public class __XSubClasser_WndProcEvent
    {
        public int msg;

        public int wParam;

        public int lParam;

        /// <summary>
        /// Starts as the value the COM control passed in. If a handler leaves it unchanged, that
        /// same value goes back to the control.
        /// </summary>
        public int result;

        public __XSubClasser_WndProcEvent(int msg, int wParam, int lParam, int result)
        {
            this.msg = msg;
            this.wParam = wParam;
            this.lParam = lParam;
            this.result = result;
        }
    }

    /// <summary>
    /// ClassInterface None stops a class interface from being generated, so COM sees only the
    /// implemented __XSubClasser interface. CreateSink creates the one instance, and the control
    /// calls its WndProc.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxXSubClasserEventMulticaster : ansurView.__XSubClasser
    {
        /// <summary>
        /// Wrapper whose event is raised. It is also passed as sender, so handlers see the wrapper
        /// rather than the sink.
        /// </summary>
        private AxXSubClasser parent;

        public AxXSubClasserEventMulticaster(AxXSubClasser parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Copies the four ref arguments into a new event object, raises WndProc on the parent,
        /// then writes the fields back. Example: msg 100 and result 0 arrive, and a handler sets
        /// e.result to 1; the control gets msg 100 and result 1. With no handler, all values return
        /// unchanged.
        /// </summary>
        public virtual void WndProc(ref int msg, ref int wParam, ref int lParam, ref int result)
        {
            __XSubClasser_WndProcEvent e = new __XSubClasser_WndProcEvent(msg, wParam, lParam, result);
            parent.RaiseOnWndProc(parent, e);
            // The write-back has to follow the raise so that changes made by handlers reach the
            // ref arguments.
            msg = e.msg;
            wParam = e.wParam;
            lParam = e.lParam;
            result = e.result;
        }
    }

    /// <summary>
    /// Host for the element-setup COM control, built the same way as AxXSubClasser with
    /// ElementNameChange as the default event.
    /// </summary>
    [System.ComponentModel.DesignTimeVisible(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{7e2bdfd4-affc-11d3-bf79-0050da3393d8}")]
    [System.ComponentModel.DefaultEvent("ElementNameChange")]
    public class AxXElementSetup : AxHostStandIn.AxHostBase
    {
        /// <summary>
        /// Typed COM interface, null until AttachInterfaces succeeds.
        /// </summary>
        private ansurView._XElementSetup ocx = null;
        /// <summary>
        /// Sink handed to the connection point in CreateSink.
        /// </summary>
        private AxXElementSetupEventMulticaster eventMulticaster = null;
        /// <summary>
        /// Connection closed by DetachSink; null if CreateSink never connected.
        /// </summary>
        private ConnectionPointCookie cookie = null;

        /// <summary>
        /// Passes the CLSID from the ClsidAttribute, without braces, to the base class.
        /// </summary>
        public AxXElementSetup() : base("7e2bdfd4-affc-11d3-bf79-0050da3393d8") {}
        
        /// <summary>
        /// Uses the MSComctlLib.PlacementConstants enum from the COM library. Because
        /// Browsable(false) is absent, the property still appears in the property grid, but the
        /// designer does not serialize it.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1745027073)]
        public virtual MSComctlLib.PlacementConstants TabPlacement
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TabPlacement", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TabPlacement;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TabPlacement", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TabPlacement = value;
            }
        }
        
        /// <summary>
        /// Forwards the control's Locked flag. Like all members, it throws while ocx is null.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1745027072)]
        public virtual bool Locked
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Locked", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Locked;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Locked", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Locked = value;
            }
        }
        
        /// <summary>
        /// Each of the three events keeps its own delegate field, with synchronized add and remove
        /// like WndProc.
        /// </summary>
        public event __XElementSetup_ElementNameChangeEventHandler ElementNameChange
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.elementNameChangeHandler = (__XElementSetup_ElementNameChangeEventHandler)System.Delegate.Combine(this.elementNameChangeHandler, value);
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.elementNameChangeHandler = (__XElementSetup_ElementNameChangeEventHandler)System.Delegate.Remove(this.elementNameChangeHandler, value);
            }
        }

        /// <summary>
        /// Uses the standard System.EventHandler because the COM Change event carries no data.
        /// </summary>
        public event System.EventHandler Change
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.changeHandler = (System.EventHandler)System.Delegate.Combine(this.changeHandler, value);
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.changeHandler = (System.EventHandler)System.Delegate.Remove(this.changeHandler, value);
            }
        }

        public event __XElementSetup_ShortCutKeyEventHandler ShortCutKey
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.shortCutKeyHandler = (__XElementSetup_ShortCutKeyEventHandler)System.Delegate.Combine(this.shortCutKeyHandler, value);
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.shortCutKeyHandler = (__XElementSetup_ShortCutKeyEventHandler)System.Delegate.Remove(this.shortCutKeyHandler, value);
            }
        }
        
        /// <summary>
        /// Combined delegates for the three events; each is null while nothing is attached.
        /// </summary>
        private __XElementSetup_ElementNameChangeEventHandler elementNameChangeHandler;
        
        private System.EventHandler changeHandler;
        
        private __XElementSetup_ShortCutKeyEventHandler shortCutKeyHandler;        
        
        /// <summary>
        /// Passes both COM interfaces through unchanged to the control.
        /// </summary>
        public virtual void DisplayElement(AnsurTypeLib.ITestElement ite, AnsurTypeLib.IActivities iasServEvs)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DisplayElement", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DisplayElement(ite, iasServEvs);
        }
        
        /// <summary>
        /// Takes no arguments and only forwards the call once ocx is set.
        /// </summary>
        public virtual void InitLng()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InitLng", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.InitLng();
        }
        
        /// <summary>
        /// Passes the ansurView.EElementSetupTab value unchanged to the control.
        /// </summary>
        public virtual void SelectTab(ansurView.EElementSetupTab eesTab)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelectTab", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SelectTab(eesTab);
        }
        
        /// <summary>
        /// Connects the sink to the __XElementSetup event interface. It needs ocx from
        /// AttachInterfaces, and any failure is swallowed, leaving the three events silent.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                eventMulticaster = new AxXElementSetupEventMulticaster(this);
                cookie = new ConnectionPointCookie(this.ocx, eventMulticaster, typeof(ansurView.__XElementSetup));
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// A null cookie makes Disconnect throw, and the catch drops that exception.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// A failed cast leaves ocx null, so every later member call throws
        /// InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = ((ansurView._XElementSetup)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// Handlers may change e.sName; the multicaster copies it back to the control after this
        /// returns.
        /// </summary>
        internal void RaiseOnElementNameChange(object sender, __XElementSetup_ElementNameChangeEvent e)
        {
            if ((this.elementNameChangeHandler != null))
            {
                this.elementNameChangeHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Forwards the same EventArgs instance to each handler in order.
        /// </summary>
        internal void RaiseOnChange(object sender, System.EventArgs e)
        {
            if ((this.changeHandler != null))
            {
                this.changeHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Handler changes to e are not returned, because the multicaster passes these values by
        /// value.
        /// </summary>
        internal void RaiseOnShortCutKey(object sender, __XElementSetup_ShortCutKeyEvent e)
        {
            if ((this.shortCutKeyHandler != null))
            {
                this.shortCutKeyHandler(sender, e);
            }
        }
    }

    public delegate void __XElementSetup_ElementNameChangeEventHandler(object sender, __XElementSetup_ElementNameChangeEvent e);

    /// <summary>
    /// Carries the name a handler may replace; its sName field is read back after the event.
    /// </summary>
    public class __XElementSetup_ElementNameChangeEvent
    {

        public string sName;

        public __XElementSetup_ElementNameChangeEvent(string sName)
        {
            this.sName = sName;
        }
    }

    public delegate void __XElementSetup_ShortCutKeyEventHandler(object sender, __XElementSetup_ShortCutKeyEvent e);

    /// <summary>
    /// Carries a key code and a shift mask as short values. Neither is returned to the control.
    /// </summary>
    public class __XElementSetup_ShortCutKeyEvent
    {

        public short iKeyCode;

        public short iShiftMask;

        public __XElementSetup_ShortCutKeyEvent(short iKeyCode, short iShiftMask)
        {
            this.iKeyCode = iKeyCode;
            this.iShiftMask = iShiftMask;
        }
    }    

    /// <summary>
    /// Sink for __XElementSetup, with no generated class interface. It routes each of the three COM
    /// events to the matching RaiseOn method on the parent.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxXElementSetupEventMulticaster : ansurView.__XElementSetup
    {
        
        private AxXElementSetup parent;
        
        public AxXElementSetupEventMulticaster(AxXElementSetup parent)
        {
            this.parent = parent;
        }
                
        /// <summary>
        /// sName is ref, so handler edits come back. Example: the control passes "A" and a handler
        /// sets e.sName to "B"; the control's sName then reads "B".
        /// </summary>
        public virtual void ElementNameChange(ref string sName)
        {
            __XElementSetup_ElementNameChangeEvent e = new __XElementSetup_ElementNameChangeEvent(sName);
            parent.RaiseOnElementNameChange(parent, e);
            sName = e.sName;
        }
        
        /// <summary>
        /// Creates a new EventArgs on each call; nothing flows back to the control.
        /// </summary>
        public virtual void Change()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnChange(parent, e);
        }
        
        /// <summary>
        /// The arguments arrive by value, so changes made by handlers to e are dropped when this
        /// returns.
        /// </summary>
        public virtual void ShortCutKey(short iKeyCode, short iShiftMask)
        {
            __XElementSetup_ShortCutKeyEvent e = new __XElementSetup_ShortCutKeyEvent(iKeyCode, iShiftMask);
            parent.RaiseOnShortCutKey(parent, e);
        }
    }

    /// <summary>
    /// Host for the item-collection editor COM control, with ItemChange as the default event.
    /// </summary>
    [System.ComponentModel.DesignTimeVisible(true)]
    [System.ComponentModel.DefaultEvent("ItemChange")]
    [System.Windows.Forms.AxHost.ClsidAttribute("{7e2bdfb1-affc-11d3-bf79-0050da3393d8}")]
    public class AxXItemCollEdit : AxHostStandIn.AxHostBase
    {
        /// <summary>
        /// Typed COM interface, null until AttachInterfaces succeeds.
        /// </summary>
        private ansurView._XItemCollEdit ocx = null;
        /// <summary>
        /// Sink handed to the connection point in CreateSink.
        /// </summary>
        private AxXItemCollEditEventMulticaster eventMulticaster = null;
        /// <summary>
        /// Connection closed by DetachSink; null if CreateSink never connected.
        /// </summary>
        private ConnectionPointCookie cookie = null;

        /// <summary>
        /// Passes the CLSID from the ClsidAttribute, without braces, to the base class.
        /// </summary>
        public AxXItemCollEdit() : base("7e2bdfb1-affc-11d3-bf79-0050da3393d8") {}
        
        /// <summary>
        /// The wrapper name CtlEnabled differs from the COM member it forwards to, Enabled, so
        /// callers must use CtlEnabled to reach the control's own setting.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1745027074)]
        public virtual bool CtlEnabled
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Enabled;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Enabled = value;
            }
        }
        
        /// <summary>
        /// Forwards the FixLeftCol flag both ways.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1745027073)]
        public virtual bool FixLeftCol
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FixLeftCol", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FixLeftCol;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FixLeftCol", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FixLeftCol = value;
            }
        }
        
        /// <summary>
        /// Forwards the Locked flag both ways.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1745027072)]
        public virtual bool Locked
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Locked", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Locked;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Locked", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Locked = value;
            }
        }
        
        /// <summary>
        /// ComAliasName records the COM type as System.UInt32. The getter converts the stored OLE
        /// color to System.Drawing.Color, and the setter converts a Color to an OLE color and then
        /// to UInt32 before storing it.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1745027077)]
        [System.Runtime.InteropServices.ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color CtlBackColor
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.BackColor);
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BackColor = System.Convert.ToUInt32(GetOleColorFromColor(value));
            }
        }
        
        /// <summary>
        /// The only event on this control, with synchronized add and remove like the other
        /// wrappers.
        /// </summary>
        public event __XItemCollEdit_ItemChangeEventHandler ItemChange
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.itemChangeHandler = (__XItemCollEdit_ItemChangeEventHandler)System.Delegate.Combine(this.itemChangeHandler, value);
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.itemChangeHandler = (__XItemCollEdit_ItemChangeEventHandler)System.Delegate.Remove(this.itemChangeHandler, value);
            }
        }
        
        /// <summary>
        /// Combined delegate behind ItemChange; null while no handler is attached.
        /// </summary>
        private __XItemCollEdit_ItemChangeEventHandler itemChangeHandler;
        
        /// <summary>
        /// Passes the item collection interface unchanged to the control.
        /// </summary>
        public virtual void ShowItems(AnsurTypeLib.IItemCollection iic)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowItems", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ShowItems(iic);
        }
        
        /// <summary>
        /// Takes no arguments and forwards once ocx is set.
        /// </summary>
        public virtual void StartEdit()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StartEdit", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.StartEdit();
        }
        
        /// <summary>
        /// Connects the sink to the __XItemCollEdit event interface after AttachInterfaces has set
        /// ocx, and swallows any failure.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                eventMulticaster = new AxXItemCollEditEventMulticaster(this);
                cookie = new ConnectionPointCookie(this.ocx, eventMulticaster, typeof(ansurView.__XItemCollEdit));
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// A null cookie makes Disconnect throw, and the catch drops that exception.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// A failed cast leaves ocx null, so the members then throw InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = ((ansurView._XItemCollEdit)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// Invokes the handlers with the wrapper as sender, or does nothing when none is attached.
        /// </summary>
        internal void RaiseOnItemChange(object sender, __XItemCollEdit_ItemChangeEvent e)
        {
            if ((this.itemChangeHandler != null))
            {
                this.itemChangeHandler(sender, e);
            }
        }
    }

    public delegate void __XItemCollEdit_ItemChangeEventHandler(object sender, __XItemCollEdit_ItemChangeEvent e);

    /// <summary>
    /// Holds the same IDataItem reference the control passed. The field is not copied back, but
    /// calls a handler makes on the item go to that same object.
    /// </summary>
    public class __XItemCollEdit_ItemChangeEvent
    {

        public AnsurTypeLib.IDataItem idiItem;

        public __XItemCollEdit_ItemChangeEvent(AnsurTypeLib.IDataItem idiItem)
        {
            this.idiItem = idiItem;
        }
    }    

    /// <summary>
    /// Sink for __XItemCollEdit that turns each ItemChange call into an event object and hands it
    /// to the parent wrapper.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxXItemCollEditEventMulticaster : ansurView.__XItemCollEdit
    {
        
        private AxXItemCollEdit parent;
        
        public AxXItemCollEditEventMulticaster(AxXItemCollEdit parent)
        {
            this.parent = parent;
        }
                
        /// <summary>
        /// idiItem is passed by value, so replacing e.idiItem in a handler has no effect on the
        /// control.
        /// </summary>
        public virtual void ItemChange(AnsurTypeLib.IDataItem idiItem)
        {
            __XItemCollEdit_ItemChangeEvent e = new __XItemCollEdit_ItemChangeEvent(idiItem);
            parent.RaiseOnItemChange(parent, e);
        }
    }
    
    /// <summary>
    /// Host for the drag-and-drop tree COM control, with NodeDragStart as the default event.
    /// </summary>
    [System.ComponentModel.DesignTimeVisible(true)]
    [System.ComponentModel.DefaultEvent("NodeDragStart")]
    [System.Windows.Forms.AxHost.ClsidAttribute("{7e2bdfac-affc-11d3-bf79-0050da3393d8}")]
    public class AxXDDTreeView : AxHostStandIn.AxHostBase
    {
        /// <summary>
        /// Typed COM interface, null until AttachInterfaces succeeds.
        /// </summary>
        private ansurView._XDDTreeView ocx = null;
        /// <summary>
        /// Sink of type AxXDDTreeViewEventMulticaster, created by CreateSink.
        /// </summary>
        private AxXDDTreeViewEventMulticaster eventMulticaster = null;
        /// <summary>
        /// Connection closed by DetachSink; null if CreateSink never connected.
        /// </summary>
        private ConnectionPointCookie cookie = null;

        /// <summary>
        /// Passes the CLSID from the ClsidAttribute, without braces, to the base class.
        /// </summary>
        public AxXDDTreeView() : base("7e2bdfac-affc-11d3-bf79-0050da3393d8") {}
        
        /// <summary>
        /// Read-only: there is only a getter, and the node returned comes straight from the
        /// control.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1745027078)]
        public virtual MSComctlLib.Node DragNode
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DragNode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DragNode;
            }
        }
        
        /// <summary>
        /// Forwards the Locked flag both ways.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1745027077)]
        public virtual bool Locked
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Locked", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Locked;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Locked", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Locked = value;
            }
        }
        
        /// <summary>
        /// Read-only collection of MSComctlLib nodes, hidden from the property grid and from
        /// designer serialization.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispId(1745027076)]
        public virtual MSComctlLib.Nodes Nodes
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Nodes", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Nodes;
            }
        }
        
        /// <summary>
        /// Typed as object, so any value passes to the control unchecked; the control decides what
        /// it accepts.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1745027075)]
        public virtual object NodeImages
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("NodeImages", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.NodeImages;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("NodeImages", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.NodeImages = value;
            }
        }
        
        /// <summary>
        /// Read-only; returns the control's selected node as given.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispId(1745027074)]
        public virtual MSComctlLib.Node SelectedItem
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelectedItem", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SelectedItem;
            }
        }
        
        /// <summary>
        /// Maps to the COM member Enabled, as on AxXItemCollEdit.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1745027073)]
        public virtual bool CtlEnabled
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Enabled;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Enabled = value;
            }
        }
        
        /// <summary>
        /// Forwards the HideSelection flag both ways.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1745027072)]
        public virtual bool HideSelection
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HideSelection", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.HideSelection;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HideSelection", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.HideSelection = value;
            }
        }
        
        /// <summary>
        /// Each of the four tree events keeps its own delegate field, with synchronized add and
        /// remove.
        /// </summary>
        public event __XDDTreeView_NodeDragStartEventHandler NodeDragStart
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.nodeDragStartHandler = (__XDDTreeView_NodeDragStartEventHandler)System.Delegate.Combine(this.nodeDragStartHandler, value);
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.nodeDragStartHandler = (__XDDTreeView_NodeDragStartEventHandler)System.Delegate.Remove(this.nodeDragStartHandler, value);
            }
        }
        
        public event __XDDTreeView_NodeDragOverEventHandler NodeDragOver
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.nodeDragOverHandler = (__XDDTreeView_NodeDragOverEventHandler)System.Delegate.Combine(this.nodeDragOverHandler, value);
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.nodeDragOverHandler = (__XDDTreeView_NodeDragOverEventHandler)System.Delegate.Remove(this.nodeDragOverHandler, value);
            }
        }
        
        public event __XDDTreeView_NodeDragDropEventHandler NodeDragDrop
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.nodeDragDropHandler = (__XDDTreeView_NodeDragDropEventHandler)System.Delegate.Combine(this.nodeDragDropHandler, value);
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.nodeDragDropHandler = (__XDDTreeView_NodeDragDropEventHandler)System.Delegate.Remove(this.nodeDragDropHandler, value);
            }
        }
 
        public event __XDDTreeView_NodeClickEventHandler NodeClick
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.nodeClickHandler = (__XDDTreeView_NodeClickEventHandler)System.Delegate.Combine(this.nodeClickHandler, value);
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.nodeClickHandler = (__XDDTreeView_NodeClickEventHandler)System.Delegate.Remove(this.nodeClickHandler, value);
            }
        }
        
        /// <summary>
        /// Combined delegates for the four events; each is null until a handler is added.
        /// </summary>
        private __XDDTreeView_NodeDragStartEventHandler nodeDragStartHandler;
        
        private __XDDTreeView_NodeDragOverEventHandler nodeDragOverHandler;
        
        private __XDDTreeView_NodeDragDropEventHandler nodeDragDropHandler;

        private __XDDTreeView_NodeClickEventHandler nodeClickHandler;
        
        /// <summary>
        /// Takes no arguments and forwards once ocx is set; ExpandAll below works the same way.
        /// </summary>
        public virtual void CollapseAll()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CollapseAll", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CollapseAll();
        }
        
        /// <summary>
        /// Passes the node to the control unchanged, as HideNode and ShowNode also do.
        /// </summary>
        public virtual void DeleteNode(MSComctlLib.Node nodSel)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeleteNode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DeleteNode(nodSel);
        }
        
        public virtual void ExpandAll()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExpandAll", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ExpandAll();
        }
        
        public virtual void HideNode(MSComctlLib.Node nodSel)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HideNode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.HideNode(nodSel);
        }
        
        /// <summary>
        /// iRelation is passed by ref, so a value the control writes back reaches the caller. The
        /// moved node returned by the control is passed straight through.
        /// </summary>
        public virtual MSComctlLib.Node MoveNode(MSComctlLib.Node nodSel, MSComctlLib.Node nodRel, ref short iRelation)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MoveNode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.MoveNode(nodSel, nodRel, ref iRelation);
        }
        
        public virtual void ShowNode(MSComctlLib.Node nodSel)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowNode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ShowNode(nodSel);
        }
        
        /// <summary>
        /// Forwards to the COM control's Refresh after the usual null check.
        /// </summary>
        public virtual void Refresh()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Refresh", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Refresh();
        }
        
        /// <summary>
        /// Connects the sink to the __XDDTreeView event interface using ocx, and swallows any
        /// failure, so the tree events then never fire.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                eventMulticaster = new AxXDDTreeViewEventMulticaster(this);
                cookie = new ConnectionPointCookie(this.ocx, eventMulticaster, typeof(ansurView.__XDDTreeView));
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// A null cookie makes Disconnect throw, and the catch drops that exception.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// A failed cast leaves ocx null, and every tree member then throws
        /// InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = ((ansurView._XDDTreeView)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// Each RaiseOn method passes its event object to the handlers in the order they were added
        /// and does nothing when none is attached.
        /// </summary>
        internal void RaiseOnNodeDragStart(object sender, __XDDTreeView_NodeDragStartEvent e)
        {
            if ((this.nodeDragStartHandler != null))
            {
                this.nodeDragStartHandler(sender, e);
            }
        }
        
        internal void RaiseOnNodeDragOver(object sender, __XDDTreeView_NodeDragOverEvent e)
        {
            if ((this.nodeDragOverHandler != null))
            {
                this.nodeDragOverHandler(sender, e);
            }
        }
        
        internal void RaiseOnNodeDragDrop(object sender, __XDDTreeView_NodeDragDropEvent e)
        {
            if ((this.nodeDragDropHandler != null))
            {
                this.nodeDragDropHandler(sender, e);
            }
        }

        internal void RaiseOnNodeClick(object sender, __XDDTreeView_NodeClickEvent e)
        {
            if ((this.nodeClickHandler != null))
            {
                this.nodeClickHandler(sender, e);
            }
        }        
    }

    /// <summary>
    /// Delegate and argument for the start of a drag: the node being dragged and an int of allowed
    /// effects.
    /// </summary>
    public delegate void __XDDTreeView_NodeDragStartEventHandler(object sender, __XDDTreeView_NodeDragStartEvent e);

    public class __XDDTreeView_NodeDragStartEvent
    {
        public MSComctlLib.Node nodSel;
        public int allowedEffects;
        public __XDDTreeView_NodeDragStartEvent(MSComctlLib.Node nodSel, int allowedEffects)
        {
            this.nodSel = nodSel;
            this.allowedEffects = allowedEffects;
        }
    }

    public delegate void __XDDTreeView_NodeDragOverEventHandler(object sender, __XDDTreeView_NodeDragOverEvent e);

    /// <summary>
    /// Argument for drag-over: the drag data, the current effect, button, shift and state values,
    /// the node under the pointer, and a container flag. All fields are public and mutable.
    /// </summary>
    public class __XDDTreeView_NodeDragOverEvent
    {
        public MSComctlLib.DataObject data;
        public int effect;
        public short button;
        public short shift;
        public short state;
        public MSComctlLib.Node node;        
        public bool container;        
        public __XDDTreeView_NodeDragOverEvent(MSComctlLib.DataObject data, int effect, short button, short shift, short state, MSComctlLib.Node node, bool container)
        {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.state = state;
            this.node = node;
            this.container = container;
        }
    }

    public delegate void __XDDTreeView_NodeDragDropEventHandler(object sender, __XDDTreeView_NodeDragDropEvent e);

    /// <summary>
    /// Argument for a drop. nodRel and iRel have the same types as the relative node and the ref
    /// relation value that MoveNode takes.
    /// </summary>
    public class __XDDTreeView_NodeDragDropEvent
    {

        public MSComctlLib.DataObject data;

        public int effect;

        public short button;

        public short shift;

        public MSComctlLib.Node nodRel;

        public short iRel;

        public __XDDTreeView_NodeDragDropEvent(MSComctlLib.DataObject data, int effect, short button, short shift, MSComctlLib.Node nodRel, short iRel)
        {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.nodRel = nodRel;
            this.iRel = iRel;
        }
    }

    public delegate void __XDDTreeView_NodeClickEventHandler(object sender, __XDDTreeView_NodeClickEvent e);

    /// <summary>
    /// Argument for a node click, carrying only the clicked node.
    /// </summary>
    public class __XDDTreeView_NodeClickEvent
    {

        public MSComctlLib.Node node;

        public __XDDTreeView_NodeClickEvent(MSComctlLib.Node node)
        {
            this.node = node;
        }
    }    
}
