/*
 * Exposes the properties of an ActiveX control held in the ocx reference as ordinary .NET
 * properties on the partial AxTList class. Every property has the same shape: the getter or setter
 * first checks that ocx is set, and throws InvalidActiveXStateException with the property name and
 * the access kind if it is not. Only then does it read or write the matching ocx member. Picture
 * properties convert between System.Drawing.Image and stdole.StdPicture, and CtlBackColor converts
 * between Color and an OLE colour through helper methods; all other values pass through unchanged.
 * Every property is hidden from designer serialization, so its value has to be assigned in code
 * once ocx exists.
 */
namespace AxTListProLibCtl {
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Drawing;
    using System.Windows.Forms;
    
    
    public partial class AxTList : AxHostStandIn.AxHostBase {
        /// <summary>
        /// DispId 33 is the dispatch ID of the COM member behind this property. ComAliasName
        /// records that the COM type is stdole.StdPicture while .NET callers see an Image. Because
        /// serialization is Hidden, a picture chosen in the designer is not written into generated
        /// code and will not persist.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("stdole.StdPicture")]
        [DispId(33)]
        public virtual System.Drawing.Image PictureMark {
            get {
                // The guard runs before ocx is touched. A get while ocx is null therefore raises
                // InvalidActiveXStateException naming PictureMark and PropertyGet, rather than a
                // NullReferenceException from the member access.
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("PictureMark", ActiveXInvokeKind.PropertyGet);
                }
                // The value read from ocx.PictureMark passes through GetPictureFromIPicture, so
                // callers receive a System.Drawing.Image and never the COM picture object itself.
                return GetPictureFromIPicture(ocx.PictureMark);
            }
            set {
                // The set guard reports PropertySet, so the exception tells the caller which
                // direction of access failed. The incoming value is not examined or converted
                // before the throw.
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("PictureMark", ActiveXInvokeKind.PropertySet);
                }
                // The helper's result is cast to stdole.StdPicture because ocx.PictureMark has
                // that type. If the helper returned an object of another class, the cast would
                // throw InvalidCastException before ocx is changed.
                ocx.PictureMark = ((stdole.StdPicture)(GetIPictureFromPicture(value)));
            }
        }
        /// <summary>
        /// NoPictureRoot (DispId 34) is a bool that is read and written as is, with no conversion,
        /// after the same null guard.
        /// </summary>
        [DispId(34)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool NoPictureRoot {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("NoPictureRoot", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.NoPictureRoot;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("NoPictureRoot", ActiveXInvokeKind.PropertySet);
                }
                ocx.NoPictureRoot = value;
            }
        }
        /// <summary>
        /// ViewStyleEx (DispId 35) uses an enum type from the TListProLibCtl namespace. The setter
        /// does not check that the value is a defined member of EViewStyleEx, so any integer cast
        /// to the enum reaches ocx unchanged.
        /// </summary>
        [DispId(35)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual TListProLibCtl.EViewStyleEx ViewStyleEx {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ViewStyleEx", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ViewStyleEx;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ViewStyleEx", ActiveXInvokeKind.PropertySet);
                }
                // The enum value goes straight to ocx. Any reaction to an undefined value comes
                // from ocx, not from this class.
                ocx.ViewStyleEx = value;
            }
        }
        /// <summary>
        /// AutoExpand (DispId 36) follows the same enum pass-through pattern as ViewStyleEx, with
        /// EAutoExpand as its type.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(36)]
        public virtual TListProLibCtl.EAutoExpand AutoExpand {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("AutoExpand", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AutoExpand;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("AutoExpand", ActiveXInvokeKind.PropertySet);
                }
                ocx.AutoExpand = value;
            }
        }
        /// <summary>
        /// TreeLinesStyle (DispId 37) is an ETreeLinesStyle value forwarded unchecked in both
        /// directions.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(37)]
        public virtual TListProLibCtl.ETreeLinesStyle TreeLinesStyle {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("TreeLinesStyle", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TreeLinesStyle;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("TreeLinesStyle", ActiveXInvokeKind.PropertySet);
                }
                ocx.TreeLinesStyle = value;
            }
        }
        /// <summary>
        /// PicInMultiLine (DispId 38) is an EPicInMultiLine value. It is stored only in ocx and has
        /// no local copy, so a get after a set returns whatever ocx reports.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(38)]
        public virtual TListProLibCtl.EPicInMultiLine PicInMultiLine {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("PicInMultiLine", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PicInMultiLine;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("PicInMultiLine", ActiveXInvokeKind.PropertySet);
                }
                ocx.PicInMultiLine = value;
            }
        }
        /// <summary>
        /// ShowCaption (DispId 39) is an enum that is separate from the Caption text below. Setting
        /// one does not touch the other in this class.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(39)]
        public virtual TListProLibCtl.EShowCaption ShowCaption {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ShowCaption", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ShowCaption;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ShowCaption", ActiveXInvokeKind.PropertySet);
                }
                ocx.ShowCaption = value;
            }
        }
        /// <summary>
        /// Caption (DispId 40) is a string. The setter forwards null or empty strings to ocx
        /// without any check of its own.
        /// </summary>
        [DispId(40)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string Caption {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("Caption", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Caption;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("Caption", ActiveXInvokeKind.PropertySet);
                }
                ocx.Caption = value;
            }
        }
        /// <summary>
        /// MSOutlineAdd (DispId 41) is a bool that passes straight through after the null guard.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(41)]
        public virtual bool MSOutlineAdd {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("MSOutlineAdd", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.MSOutlineAdd;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("MSOutlineAdd", ActiveXInvokeKind.PropertySet);
                }
                ocx.MSOutlineAdd = value;
            }
        }
        /// <summary>
        /// CurrentItemBM (DispId 42) is an int. No range check is made here, so negative or
        /// out-of-range values are handed to ocx as given.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(42)]
        public virtual int CurrentItemBM {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("CurrentItemBM", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CurrentItemBM;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("CurrentItemBM", ActiveXInvokeKind.PropertySet);
                }
                ocx.CurrentItemBM = value;
            }
        }
        /// <summary>
        /// BackwardCompatibility (DispId 43) is a bool pass-through with the standard guard in both
        /// accessors.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(43)]
        public virtual bool BackwardCompatibility {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("BackwardCompatibility", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BackwardCompatibility;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("BackwardCompatibility", ActiveXInvokeKind.PropertySet);
                }
                ocx.BackwardCompatibility = value;
            }
        }
        /// <summary>
        /// ExpandChildren (DispId 44) is a bool. Like every property here, it keeps no state of its
        /// own; the value lives only in ocx.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(44)]
        public virtual bool ExpandChildren {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ExpandChildren", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ExpandChildren;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ExpandChildren", ActiveXInvokeKind.PropertySet);
                }
                ocx.ExpandChildren = value;
            }
        }
        /// <summary>
        /// ExpandNewItem (DispId 45) is a bool, written straight to ocx.ExpandNewItem.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(45)]
        public virtual bool ExpandNewItem {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ExpandNewItem", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ExpandNewItem;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ExpandNewItem", ActiveXInvokeKind.PropertySet);
                }
                ocx.ExpandNewItem = value;
            }
        }
        /// <summary>
        /// CtlBackColor (DispId 46) maps to ocx.BackColor even though its own name differs.
        /// ComAliasName System.UInt32 marks the COM side as an unsigned 32-bit OLE colour, while
        /// callers work with System.Drawing.Color.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(46)]
        [ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color CtlBackColor {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("CtlBackColor", ActiveXInvokeKind.PropertyGet);
                }
                // GetColorFromOleColor turns the 32-bit OLE colour returned by ocx.BackColor into
                // a Color for the caller.
                return GetColorFromOleColor(ocx.BackColor);
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("CtlBackColor", ActiveXInvokeKind.PropertySet);
                }
                // GetOleColorFromColor performs the reverse conversion, so the Color supplied by
                // the caller reaches ocx.BackColor as an OLE colour value.
                ocx.BackColor = GetOleColorFromColor(value);
            }
        }
        /// <summary>
        /// AutoScrDuringDragDrop (DispId 47) is an EAutoScrDuringDragDrop enum forwarded without
        /// validation.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(47)]
        public virtual TListProLibCtl.EAutoScrDuringDragDrop AutoScrDuringDragDrop {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("AutoScrDuringDragDrop", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AutoScrDuringDragDrop;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("AutoScrDuringDragDrop", ActiveXInvokeKind.PropertySet);
                }
                ocx.AutoScrDuringDragDrop = value;
            }
        }
        /// <summary>
        /// DragHighlight (DispId 48) is an EDragHighlight enum that follows the same unchecked get
        /// and set path.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(48)]
        public virtual TListProLibCtl.EDragHighlight DragHighlight {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("DragHighlight", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DragHighlight;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("DragHighlight", ActiveXInvokeKind.PropertySet);
                }
                ocx.DragHighlight = value;
            }
        }
        /// <summary>
        /// ShiftStep (DispId 49) is a float. NaN, infinity, zero or negative values are not
        /// filtered here and go to ocx as they are.
        /// </summary>
        [DispId(49)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual float ShiftStep {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ShiftStep", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ShiftStep;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ShiftStep", ActiveXInvokeKind.PropertySet);
                }
                ocx.ShiftStep = value;
            }
        }
        /// <summary>
        /// ItemImageDefHeight (DispId 50) pairs with ItemImageDefWidth below. Each is written on
        /// its own, and setting one leaves the other unchanged in this class.
        /// </summary>
        [DispId(50)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual float ItemImageDefHeight {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ItemImageDefHeight", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ItemImageDefHeight;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ItemImageDefHeight", ActiveXInvokeKind.PropertySet);
                }
                ocx.ItemImageDefHeight = value;
            }
        }
        /// <summary>
        /// ItemImageDefWidth (DispId 51) is a float that passes straight through with no range
        /// check.
        /// </summary>
        [DispId(51)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual float ItemImageDefWidth {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ItemImageDefWidth", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ItemImageDefWidth;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ItemImageDefWidth", ActiveXInvokeKind.PropertySet);
                }
                ocx.ItemImageDefWidth = value;
            }
        }
        /// <summary>
        /// MarkHeight (DispId 52) and MarkWidth (DispId 53) are independent float properties.
        /// Nothing here keeps them in proportion.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(52)]
        public virtual float MarkHeight {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("MarkHeight", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.MarkHeight;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("MarkHeight", ActiveXInvokeKind.PropertySet);
                }
                ocx.MarkHeight = value;
            }
        }
        /// <summary>
        /// MarkWidth is forwarded as given, so for example 0 or -1 reaches ocx.MarkWidth without
        /// adjustment.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(53)]
        public virtual float MarkWidth {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("MarkWidth", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.MarkWidth;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("MarkWidth", ActiveXInvokeKind.PropertySet);
                }
                ocx.MarkWidth = value;
            }
        }
        /// <summary>
        /// TabStopDistance (DispId 54) is a float pass-through with the standard null guard.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(54)]
        public virtual float TabStopDistance {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("TabStopDistance", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TabStopDistance;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("TabStopDistance", ActiveXInvokeKind.PropertySet);
                }
                ocx.TabStopDistance = value;
            }
        }
        /// <summary>
        /// WidthOfText (DispId 55) is written independently of WidthOfTextMin (DispId 70). Nothing
        /// in this class enforces any relation between the two values.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(55)]
        public virtual float WidthOfText {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("WidthOfText", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.WidthOfText;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("WidthOfText", ActiveXInvokeKind.PropertySet);
                }
                ocx.WidthOfText = value;
            }
        }
        /// <summary>
        /// XOffset (DispId 56) is a float, read and written directly on ocx.
        /// </summary>
        [DispId(56)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual float XOffset {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("XOffset", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.XOffset;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("XOffset", ActiveXInvokeKind.PropertySet);
                }
                ocx.XOffset = value;
            }
        }
        /// <summary>
        /// DefMultiLine (DispId 57) is a bool pass-through.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(57)]
        public virtual bool DefMultiLine {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("DefMultiLine", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DefMultiLine;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("DefMultiLine", ActiveXInvokeKind.PropertySet);
                }
                ocx.DefMultiLine = value;
            }
        }
        /// <summary>
        /// MouseIcon (DispId 58) is a picture property that converts like PictureMark. An Image on
        /// the .NET side becomes a stdole.StdPicture on ocx, and the reverse happens on a get.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(58)]
        [ComAliasName("stdole.StdPicture")]
        public virtual System.Drawing.Image MouseIcon {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("MouseIcon", ActiveXInvokeKind.PropertyGet);
                }
                return GetPictureFromIPicture(ocx.MouseIcon);
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("MouseIcon", ActiveXInvokeKind.PropertySet);
                }
                // As with the other picture setters, the cast to stdole.StdPicture fails with
                // InvalidCastException if the helper's result is of another class.
                ocx.MouseIcon = ((stdole.StdPicture)(GetIPictureFromPicture(value)));
            }
        }
        /// <summary>
        /// BottomIndex (DispId 59) is an int forwarded without bounds checking against ListCount or
        /// any other property.
        /// </summary>
        [DispId(59)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int BottomIndex {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("BottomIndex", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BottomIndex;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("BottomIndex", ActiveXInvokeKind.PropertySet);
                }
                ocx.BottomIndex = value;
            }
        }
        /// <summary>
        /// ClearItem (DispId 60) is an int property with both a getter and a setter. Each accessor
        /// only reads or writes the ocx member of the same name; nothing else happens in this
        /// class.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(60)]
        public virtual int ClearItem {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ClearItem", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ClearItem;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ClearItem", ActiveXInvokeKind.PropertySet);
                }
                ocx.ClearItem = value;
            }
        }
        /// <summary>
        /// CopySelected (DispId 61) has the same int get and set shape as ClearItem, with no extra
        /// logic.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(61)]
        public virtual int CopySelected {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("CopySelected", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CopySelected;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("CopySelected", ActiveXInvokeKind.PropertySet);
                }
                ocx.CopySelected = value;
            }
        }
        /// <summary>
        /// PictureClosed (DispId 62) uses the same Image to StdPicture conversion as the other
        /// picture properties.
        /// </summary>
        [DispId(62)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("stdole.StdPicture")]
        public virtual System.Drawing.Image PictureClosed {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("PictureClosed", ActiveXInvokeKind.PropertyGet);
                }
                return GetPictureFromIPicture(ocx.PictureClosed);
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("PictureClosed", ActiveXInvokeKind.PropertySet);
                }
                ocx.PictureClosed = ((stdole.StdPicture)(GetIPictureFromPicture(value)));
            }
        }
        /// <summary>
        /// PictureInverted (DispId 63) lists its attributes in a different order. Attribute order
        /// has no effect, and the behaviour matches PictureClosed.
        /// </summary>
        [ComAliasName("stdole.StdPicture")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(63)]
        public virtual System.Drawing.Image PictureInverted {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("PictureInverted", ActiveXInvokeKind.PropertyGet);
                }
                return GetPictureFromIPicture(ocx.PictureInverted);
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("PictureInverted", ActiveXInvokeKind.PropertySet);
                }
                ocx.PictureInverted = ((stdole.StdPicture)(GetIPictureFromPicture(value)));
            }
        }
        /// <summary>
        /// PictureLeaf (DispId 64) is the last picture property and uses the same two conversion
        /// helpers.
        /// </summary>
        [DispId(64)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("stdole.StdPicture")]
        public virtual System.Drawing.Image PictureLeaf {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("PictureLeaf", ActiveXInvokeKind.PropertyGet);
                }
                return GetPictureFromIPicture(ocx.PictureLeaf);
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("PictureLeaf", ActiveXInvokeKind.PropertySet);
                }
                ocx.PictureLeaf = ((stdole.StdPicture)(GetIPictureFromPicture(value)));
            }
        }
        /// <summary>
        /// BorderStyle is the only property in this class without a DispId attribute. The IDs run
        /// from 64 straight to 65 around it, and it is reached only through the ocx member
        /// BorderStyle.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual TListProLibCtl.EBorderStyle BorderStyle {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("BorderStyle", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BorderStyle;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("BorderStyle", ActiveXInvokeKind.PropertySet);
                }
                ocx.BorderStyle = value;
            }
        }
        /// <summary>
        /// ListCount (DispId 65) is an int that has a setter as well as a getter. The setter
        /// forwards any value, including negatives, to ocx.ListCount.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(65)]
        public virtual int ListCount {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ListCount", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ListCount;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ListCount", ActiveXInvokeKind.PropertySet);
                }
                ocx.ListCount = value;
            }
        }
        /// <summary>
        /// ListIndex (DispId 66) is an int. No range check against ListCount is made here; for
        /// example, -1 or a value past the end is passed to ocx unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(66)]
        public virtual int ListIndex {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ListIndex", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ListIndex;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("ListIndex", ActiveXInvokeKind.PropertySet);
                }
                ocx.ListIndex = value;
            }
        }
        /// <summary>
        /// NewIndex (DispId 67) is an int with both accessors. Each call reads or writes ocx
        /// directly, with no caching.
        /// </summary>
        [DispId(67)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int NewIndex {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("NewIndex", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.NewIndex;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("NewIndex", ActiveXInvokeKind.PropertySet);
                }
                ocx.NewIndex = value;
            }
        }
        /// <summary>
        /// TopIndex (DispId 68) is an int forwarded unchecked. Nothing here keeps it at or below
        /// BottomIndex.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(68)]
        public virtual int TopIndex {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("TopIndex", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TopIndex;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("TopIndex", ActiveXInvokeKind.PropertySet);
                }
                ocx.TopIndex = value;
            }
        }
        /// <summary>
        /// SelItemCount (DispId 69) is an int with a setter. The value goes to ocx.SelItemCount as
        /// given.
        /// </summary>
        [DispId(69)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int SelItemCount {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("SelItemCount", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SelItemCount;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("SelItemCount", ActiveXInvokeKind.PropertySet);
                }
                ocx.SelItemCount = value;
            }
        }
        /// <summary>
        /// WidthOfTextMin (DispId 70) has the highest dispatch ID in this class. It is a float
        /// forwarded without comparison to WidthOfText.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(70)]
        public virtual float WidthOfTextMin {
            get {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("WidthOfTextMin", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.WidthOfTextMin;
            }
            set {
                if ((ocx == null)) {
                    throw new InvalidActiveXStateException("WidthOfTextMin", ActiveXInvokeKind.PropertySet);
                }
                ocx.WidthOfTextMin = value;
            }
        }
    }
}
