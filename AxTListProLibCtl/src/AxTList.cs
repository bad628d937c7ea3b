/*
 * Wraps an ActiveX list control, identified by a CLSID, so a Windows Forms form can host it as a
 * control and set its options through ordinary typed .NET properties. Each property first checks
 * that the live control object exists, then reads or writes the matching member on it through late
 * binding. On the way, colors are converted between System.Drawing.Color and OLE color values, and
 * images between System.Drawing.Image and COM picture objects. The constructor hands the CLSID to
 * the base host and registers the About box handler, while the many delegate fields hold one
 * subscriber list per control event. Because every accessor throws until the control exists,
 * callers must let it be created before touching any option, and the designer is told to persist
 * none of them.
 */
namespace AxTListProLibCtl {
    
    
    [System.ComponentModel.DefaultEvent("PictureClick")]
    [System.Windows.Forms.AxHost.ClsidAttribute("{a3fc1700-924c-11d5-8fe5-0004acd846ea}")]
    [System.ComponentModel.DesignTimeVisible(true)]
    public partial class AxTList : AxHostStandIn.AxHostBase {
        /// <summary>
        /// The live control's object, bound late (dynamic): members are looked up on it when they
        /// are called. While it is null, every property below throws
        /// InvalidActiveXStateException instead of forwarding, so callers must wait until the
        /// control has been created before reading or writing any option.
        /// </summary>
        private dynamic ocx;
        
        private AxTListEventMulticaster eventMulticaster;
        
        /// <summary>
        /// A ConnectionPointCookie stands for one live advise connection to a COM object's event
        /// source, and that connection is released by calling its Disconnect method. Keep the same
        /// instance for the whole connection so the matching Disconnect can be made on it.
        /// </summary>
        private ConnectionPointCookie cookie;
        
        /// <summary>
        /// From here down, each field holds the subscribers of one control event and is typed to
        /// that event's own handler delegate, so the arguments a subscriber receives match what the
        /// control reports. A null field means nobody is subscribed to that event, as for any C#
        /// delegate field. Adding an event means adding a field of its delegate type here.
        /// </summary>
        private _DTList7Events_PreparePageEventHandler preparePageEventHandler;
        
        private _DTList7Events_AutoDragRequestEventHandler autoDragRequestEventHandler;
        
        private _DTList7Events_AutoDragCompleteEventHandler autoDragCompleteEventHandler;
        
        private _DTList7Events_TitlesResizeEventHandler titlesResizeEventHandler;
        
        private _DTList7Events_MouseWheelEventHandler mouseWheelEventHandler;
        
        private _DTList7Events_GridCellRequestEditingEventHandler gridCellRequestEditingEventHandler;
        
        private _DTList7Events_GridCellAfterEditingEventHandler gridCellAfterEditingEventHandler;
        
        private _DTList7Events_GridCellEditingKeyDownEventHandler gridCellEditingKeyDownEventHandler;
        
        private _DTList7Events_GridCellEditingKeyPressEventHandler gridCellEditingKeyPressEventHandler;
        
        private _DTList7Events_GridCellEditingKeyUpEventHandler gridCellEditingKeyUpEventHandler;
        
        private _DTList7Events_GridCellEditingChangeEventHandler gridCellEditingChangeEventHandler;
        
        private _DTList7Events_ItemEditingChangeEventHandler itemEditingChangeEventHandler;
        
        /// <summary>
        /// The OLE drag fields (start, complete, give feedback, set data, drag drop, drag over) are
        /// separate from the DragOverEx and DragDropEx fields further down. Each is a distinct
        /// event with its own delegate type, so they must not be merged into one field.
        /// </summary>
        private _DTList7Events_OLEStartDragEventHandler oleStartDragEventHandler;
        
        private _DTList7Events_OLECompleteDragEventHandler oleCompleteDragEventHandler;
        
        private _DTList7Events_OLEGiveFeedbackEventHandler oleGiveFeedbackEventHandler;
        
        private _DTList7Events_OLESetDataEventHandler oleSetDataEventHandler;
        
        private _DTList7Events_ItemActivateEventHandler itemActivateEventHandler;
        
        private _DTList7Events_ItemDeactivateEventHandler itemDeactivateEventHandler;
        
        private _DTList7Events_GridCellActivateEventHandler gridCellActivateEventHandler;
        
        private _DTList7Events_GridCellDeactivateEventHandler gridCellDeactivateEventHandler;
        
        private _DTList7Events_GridRowActivateEventHandler gridRowActivateEventHandler;
        
        private _DTList7Events_GridRowDeactivateEventHandler gridRowDeactivateEventHandler;
        
        private _DTList7Events_DragOverExEventHandler dragOverExEventHandler;
        
        private _DTList7Events_DragDropExEventHandler dragDropExEventHandler;
        
        private _DTList7Events_GridColumnTitleClickEventHandler gridColumnTitleClickEventHandler;
        
        private _DTList7Events_GridRowTitleClickEventHandler gridRowTitleClickEventHandler;
        
        private _DTList7Events_GridCornerTitleClickEventHandler gridCornerTitleClickEventHandler;
        
        private _DTList7Events_MouseDownEventHandler mouseDownEventHandler;
        
        private _DTList7Events_MouseMoveEventHandler mouseMoveEventHandler;
        
        private _DTList7Events_MouseUpEventHandler mouseUpEventHandler;
        
        private _DTList7Events_KeyDownEventHandler keyDownEventHandler;
        
        private _DTList7Events_KeyPressEventHandler keyPressEventHandler;
        
        private _DTList7Events_KeyUpEventHandler keyUpEventHandler;
        
        /// <summary>
        /// These four fields use the plain System.EventHandler signature, so their events pass only
        /// a sender and an EventArgs, with no event-specific data. They differ only by their
        /// numbered names, so the number in each name is the sole way to tell which event a field
        /// belongs to.
        /// </summary>
        private System.EventHandler simpleEventHandler1;
        
        private System.EventHandler simpleEventHandler2;
        
        private System.EventHandler simpleEventHandler3;
        
        private System.EventHandler simpleEventHandler4;
        
        private _DTList7Events_HScrollEventHandler hScrollEventHandler;
        
        private _DTList7Events_VScrollEventHandler vScrollEventHandler;
        
        private _DTList7Events_AfterEditingEventHandler afterEditingEventHandler;
        
        private _DTList7Events_EditingKeyDownEventHandler editingKeyDownEventHandler;
        
        private _DTList7Events_EditingKeyPressEventHandler editingKeyPressEventHandler;
        
        private _DTList7Events_EditingKeyUpEventHandler editingKeyUpEventHandler;
        
        private _DTList7Events_CollapseEventHandler collapseEventHandler;
        
        private _DTList7Events_ExpandEventHandler expandEventHandler;
        
        private _DTList7Events_MarkClickEventHandler markClickEventHandler;
        
        private _DTList7Events_MarkDblClickEventHandler markDblClickEventHandler;
        
        private _DTList7Events_PlusMinusClickEventHandler plusMinusClickEventHandler;
        
        private _DTList7Events_PlusMinusDblClickEventHandler plusMinusDblClickEventHandler;
        
        private _DTList7Events_RequestEditingEventHandler requestEditingEventHandler;
        
        private _DTList7Events_GridCellClickEventHandler gridCellClickEventHandler;
        
        private _DTList7Events_ItemClickEventHandler itemClickEventHandler;
        
        private _DTList7Events_ItemQueryDataEventHandler itemQueryDataEventHandler;
        
        private _DTList7Events_OLEDragDropEventHandler oleDragDropEventHandler;
        
        private _DTList7Events_OLEDragOverEventHandler oleDragOverEventHandler;
        
        private _DTList7Events_GridCellDblClickEventHandler gridCellDblClickEventHandler;
        
        private _DTList7Events_ItemDblClickEventHandler itemDblClickEventHandler;
        
        private _DTList7Events_BeginPageEventHandler beginPageEventHandler;
        
        private _DTList7Events_EndPageEventHandler endPageEventHandler;
        
        /// <summary>
        /// The GUID string passed to the base must be the same CLSID as the one in the
        /// ClsidAttribute on the class. Both identify the ActiveX control to host, so changing one
        /// without the other leaves the two out of step.
        /// </summary>
        public AxTList() : 
                base("a3fc1700-924c-11d5-8fe5-0004acd846ea") {
            // Registers AboutBox through the standard AxHost hook, so the About command offered
            // for the control calls this wrapper's AboutBox method.
            this.SetAboutBoxDelegate(new AboutBoxDelegate(this.AboutBox));
        }
        
        /// <summary>
        /// DesignerSerializationVisibility.Hidden keeps the Windows Forms designer from writing
        /// this property into generated initialization code. That matters here because the setter
        /// throws while the control is not yet created. Every property in this class carries the
        /// same attribute, so all option values must be set in code at run time.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(1)]
        public virtual TListProLibCtl.EMousePointer MousePointer {
            get {
                // The null test comes before any use of the dynamic object, because a member
                // access on a null dynamic would fail with a less specific error. The exception
                // instead names the property and says whether a get or a set was attempted.
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MousePointer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The value comes back as dynamic and is converted to the declared enum type at
                // run time, when the getter returns. A value that cannot be converted fails only
                // then, not when the code compiles.
                return this.ocx.MousePointer;
            }
            set {
                if ((this.ocx == null)) {
                    // The setter repeats the same null test with PropertySet as the invoke kind,
                    // so callers can tell a failed write from a failed read.
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MousePointer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The value is forwarded unchanged. Any range checking or rejection of the value
                // is left to the control itself.
                this.ocx.MousePointer = value;
            }
        }
        
        /// <summary>
        /// The font is exposed as five separate members (bold, italic, name, size, strikethrough,
        /// underline flags) rather than one System.Drawing.Font. Each write therefore changes only
        /// one attribute of the control's font, and the others stay as they were.
        /// </summary>
        [System.Runtime.InteropServices.DispId(2)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool FontBold {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FontBold", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontBold;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FontBold", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontBold = value;
            }
        }
        
        [System.Runtime.InteropServices.DispId(3)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool FontItalic {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FontItalic", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontItalic;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FontItalic", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontItalic = value;
            }
        }
        
        [System.Runtime.InteropServices.DispId(4)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string FontName {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FontName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontName;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FontName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontName = value;
            }
        }
        
        /// <summary>
        /// FontSize is a float, so fractional point sizes such as 10.5 are passed through as they
        /// are, without rounding on this side.
        /// </summary>
        [System.Runtime.InteropServices.DispId(5)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual float FontSize {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FontSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontSize;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FontSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontSize = value;
            }
        }
        
        [System.Runtime.InteropServices.DispId(6)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool FontStrikethru {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FontStrikethru", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontStrikethru;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FontStrikethru", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontStrikethru = value;
            }
        }
        
        [System.Runtime.InteropServices.DispId(7)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool FontUnderline {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FontUnderline", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontUnderline;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FontUnderline", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontUnderline = value;
            }
        }
        
        /// <summary>
        /// The Ctl prefix keeps this property from hiding the ForeColor member the wrapper inherits
        /// as a Windows Forms control. The getter and setter still forward to the control's own
        /// ForeColor. ComAliasName records that on the COM side the value is a 32-bit unsigned
        /// color number, not a Color structure.
        /// </summary>
        [System.Runtime.InteropServices.DispId(8)]
        [System.Runtime.InteropServices.ComAliasName("System.UInt32")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color CtlForeColor {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlForeColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // An OLE color keeps red in its lowest byte, then green, then blue. So an OLE
                // value of 0x000000FF is converted back into a Color whose red component is 255
                // and whose green and blue are 0.
                return GetColorFromOleColor(this.ocx.ForeColor);
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlForeColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The reverse conversion packs the Color into the OLE numeric form before it is
                // sent. Passing the Color structure directly would give the control a value it
                // does not expect.
                this.ocx.ForeColor = GetOleColorFromColor(value);
            }
        }
        
        /// <summary>
        /// ImageStretch, like the other flags below, is a plain boolean round trip. The value read
        /// is whatever the control reports, not a copy kept by this wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispId(9)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool ImageStretch {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ImageStretch", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageStretch;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ImageStretch", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ImageStretch = value;
            }
        }
        
        /// <summary>
        /// Enum-typed options such as InvStyle and ViewStyle use enum types from the TListProLibCtl
        /// interop namespace. The value passes straight through the dynamic object with no mapping
        /// in between.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(10)]
        public virtual TListProLibCtl.EInvStyle InvStyle {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InvStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.InvStyle;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InvStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.InvStyle = value;
            }
        }
        
        [System.Runtime.InteropServices.DispId(11)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual TListProLibCtl.EViewStyle ViewStyle {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ViewStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ViewStyle;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ViewStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ViewStyle = value;
            }
        }
        
        /// <summary>
        /// Redraw is forwarded like any other flag. Code that sets it to false around a batch of
        /// changes has to set it back to true itself, because nothing in this wrapper restores it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(12)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool Redraw {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Redraw", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Redraw;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Redraw", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Redraw = value;
            }
        }
        
        [System.Runtime.InteropServices.DispId(13)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual TListProLibCtl.EMultiSelect MultiSelect {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MultiSelect", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MultiSelect;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MultiSelect", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MultiSelect = value;
            }
        }
        
        /// <summary>
        /// PictureType is an option of the control, separate from the picture properties. Setting
        /// it does not convert or replace any of the images stored in PictureRoot, PictureOpen,
        /// PicturePlus or PictureMinus.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(14)]
        public virtual TListProLibCtl.EPictureType PictureType {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PictureType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PictureType;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PictureType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PictureType = value;
            }
        }
        
        /// <summary>
        /// PathSeparator is a string passed through unchanged in both directions. An empty string
        /// or null is handed to the control as is, without any check here.
        /// </summary>
        [System.Runtime.InteropServices.DispId(15)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string PathSeparator {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PathSeparator", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PathSeparator;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PathSeparator", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PathSeparator = value;
            }
        }
        
        /// <summary>
        /// ComAliasName tells COM that the underlying type is stdole.StdPicture, while .NET callers
        /// see a System.Drawing.Image. Every read and write of this property therefore goes through
        /// a picture conversion.
        /// </summary>
        [System.Runtime.InteropServices.DispId(16)]
        [System.Runtime.InteropServices.ComAliasName("stdole.StdPicture")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Image PictureRoot {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PictureRoot", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The control returns a COM picture object. GetPictureFromIPicture turns it into a
                // .NET image, and the cast gives callers the declared Image type.
                return ((System.Drawing.Image)(GetPictureFromIPicture(this.ocx.PictureRoot)));
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PictureRoot", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The .NET image is converted into a COM picture first, then cast to
                // stdole.StdPicture, because the control's member takes that COM type rather than
                // a System.Drawing.Image.
                this.ocx.PictureRoot = ((stdole.StdPicture)(GetIPictureFromPicture(value)));
            }
        }
        
        /// <summary>
        /// PictureOpen follows the same conversion path as PictureRoot: COM picture to Image when
        /// reading, Image to StdPicture when writing.
        /// </summary>
        [System.Runtime.InteropServices.ComAliasName("stdole.StdPicture")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(17)]
        public virtual System.Drawing.Image PictureOpen {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PictureOpen", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ((System.Drawing.Image)(GetPictureFromIPicture(this.ocx.PictureOpen)));
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PictureOpen", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PictureOpen = ((stdole.StdPicture)(GetIPictureFromPicture(value)));
            }
        }
        
        /// <summary>
        /// CurrentIndexMethod is another enum option forwarded through the dynamic object. Its
        /// value is converted to the declared enum type when the getter returns.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(18)]
        public virtual TListProLibCtl.ECurrentIndexMethod CurrentIndexMethod {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CurrentIndexMethod", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CurrentIndexMethod;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CurrentIndexMethod", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CurrentIndexMethod = value;
            }
        }
        
        /// <summary>
        /// SelForeColor and SelBackColor use the same OLE color conversions as CtlForeColor, in
        /// both directions. Reading a color back after setting it returns the control's stored
        /// value, converted again.
        /// </summary>
        [System.Runtime.InteropServices.DispId(19)]
        [System.Runtime.InteropServices.ComAliasName("System.UInt32")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color SelForeColor {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelForeColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.SelForeColor);
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelForeColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SelForeColor = GetOleColorFromColor(value);
            }
        }
        
        [System.Runtime.InteropServices.DispId(20)]
        [System.Runtime.InteropServices.ComAliasName("System.UInt32")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color SelBackColor {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.SelBackColor);
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SelBackColor = GetOleColorFromColor(value);
            }
        }
        
        /// <summary>
        /// NoIntegralHeight and DisableNoScroll are boolean options forwarded without change. Each
        /// has both a getter and a setter, and each throws while the control is absent.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(21)]
        public virtual bool NoIntegralHeight {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("NoIntegralHeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.NoIntegralHeight;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("NoIntegralHeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.NoIntegralHeight = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(22)]
        public virtual bool DisableNoScroll {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DisableNoScroll", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DisableNoScroll;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DisableNoScroll", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DisableNoScroll = value;
            }
        }
        
        /// <summary>
        /// CurrentItem is exchanged as a string in both directions. The wrapper does not check
        /// whether the text names an existing item and leaves that to the control.
        /// </summary>
        [System.Runtime.InteropServices.DispId(23)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string CurrentItem {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CurrentItem", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CurrentItem;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CurrentItem", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CurrentItem = value;
            }
        }
        
        /// <summary>
        /// ShowChildren and FixedSize are plain flags. The values are forwarded straight to the
        /// control, with no caching on the wrapper side.
        /// </summary>
        [System.Runtime.InteropServices.DispId(24)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool ShowChildren {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowChildren", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShowChildren;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowChildren", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShowChildren = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(25)]
        public virtual bool FixedSize {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FixedSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FixedSize;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FixedSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FixedSize = value;
            }
        }
        
        /// <summary>
        /// TriggerEvents is an enum option of the control. Setting it only forwards the value and
        /// does not change any of the event handler fields above.
        /// </summary>
        [System.Runtime.InteropServices.DispId(26)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual TListProLibCtl.ETriggerEvents TriggerEvents {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TriggerEvents", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TriggerEvents;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TriggerEvents", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TriggerEvents = value;
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(27)]
        public virtual TListProLibCtl.EScrollbars Scrollbars {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Scrollbars", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Scrollbars;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Scrollbars", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Scrollbars = value;
            }
        }
        
        /// <summary>
        /// ScrollHorz is a 16-bit short, so only values from -32768 to 32767 can be passed. A wider
        /// integer must be narrowed by the caller before assignment.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(28)]
        public virtual short ScrollHorz {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ScrollHorz", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ScrollHorz;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ScrollHorz", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ScrollHorz = value;
            }
        }
        
        /// <summary>
        /// The Ctl prefix keeps this from hiding the inherited Text member of the hosting control,
        /// while the accessors still forward to the control's own Text member.
        /// </summary>
        [System.Runtime.InteropServices.DispId(29)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string CtlText {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Text;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Text = value;
            }
        }
        
        /// <summary>
        /// IsClipboardAvailable has a setter as well as a getter. Both forward to the control, so
        /// assigning it sends the value to the control like any other option.
        /// </summary>
        [System.Runtime.InteropServices.DispId(30)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsClipboardAvailable {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsClipboardAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsClipboardAvailable;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsClipboardAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.IsClipboardAvailable = value;
            }
        }
        
        /// <summary>
        /// PicturePlus uses the same picture conversions as PictureRoot, in both directions.
        /// </summary>
        [System.Runtime.InteropServices.DispId(31)]
        [System.Runtime.InteropServices.ComAliasName("stdole.StdPicture")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Image PicturePlus {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PicturePlus", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ((System.Drawing.Image)(GetPictureFromIPicture(this.ocx.PicturePlus)));
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PicturePlus", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PicturePlus = ((stdole.StdPicture)(GetIPictureFromPicture(value)));
            }
        }
        
        /// <summary>
        /// PictureMinus is the last picture option and the last property here. It uses DispId 32,
        /// so the DispIds in this class run from 1 to 32 in order, and a new property needs an ID
        /// that is not already used.
        /// </summary>
        [System.Runtime.InteropServices.ComAliasName("stdole.StdPicture")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(32)]
        public virtual System.Drawing.Image PictureMinus {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PictureMinus", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ((System.Drawing.Image)(GetPictureFromIPicture(this.ocx.PictureMinus)));
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PictureMinus", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PictureMinus = ((stdole.StdPicture)(GetIPictureFromPicture(value)));
            }
        }
    }
}
