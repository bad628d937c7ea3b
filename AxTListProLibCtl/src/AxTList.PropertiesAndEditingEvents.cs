/*
 * Exposes more of the hosted list control's properties and events on the AxTList wrapper, adding
 * to the rest of the partial class. Every property accessor here checks the shared ocx field
 * first. When it is null, the accessor throws AxHost.InvalidActiveXStateException carrying the
 * property name and whether a get or a set failed. Otherwise it reads or writes the member of ocx
 * with the same name. The colour and picture properties convert between System.Drawing types and
 * OLE types on the way through. Every event accessor adds or removes a delegate in its own handler
 * field while holding a lock on this instance, so ocx must be set before any property is touched,
 * but events can be wired at any time.
 */
namespace AxTListProLibCtl
{
    using System;
    using System.ComponentModel;
    using System.Diagnostics.CodeAnalysis;
    using System.Drawing;
    using System.Drawing.Design;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using TListProLibCtl;

    public partial class AxTList : AxHostStandIn.AxHostBase
    {
        /// <summary>
        /// DesignerSerializationVisibility.Hidden keeps the Windows Forms designer from writing
        /// this property into generated initialisation code, so its value is only ever set at run
        /// time. DispId records the dispatch id of the COM member it maps to. The property is
        /// virtual, so a subclass can intercept the pass-through.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(196)]
        public virtual short PictureListCount
        {
            // Reads the count as a short straight from ocx, with no clamping or caching on this
            // side, so each read goes to the hosted object.
            get
            {
                // The null check comes before any use of ocx, so a caller gets an exception naming
                // this property and the get direction instead of a bare NullReferenceException.
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("PictureListCount", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PictureListCount;
            }
            // The value is narrowed to short at the call site, not here: for example, an int 40000
            // cast with (short) arrives as -25536 and is forwarded unchanged.
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("PictureListCount", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.PictureListCount = value;
            }
        }
        
        /// <summary>
        /// Uses the same guard-then-forward shape as the other properties, with the value typed as
        /// the library's EOLEDropMode enum. An out-of-range enum number cast in by a caller is not
        /// checked here and goes to ocx as is.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(202)]
        public virtual TListProLibCtl.EOLEDropMode OLEDropMode
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OLEDropMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.OLEDropMode;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OLEDropMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.OLEDropMode = value;
            }
        }
        
        /// <summary>
        /// The delimiter travels as a short, not a char, so a caller holding a char must convert
        /// it, for example (short)'\t' gives 9, and that number is what ocx receives.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(203)]
        public virtual short ColDelimiter
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ColDelimiter", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ColDelimiter;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ColDelimiter", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ColDelimiter = value;
            }
        }
        
        /// <summary>
        /// A plain bool pass-through. The get and set paths each test ocx on their own, so a get
        /// can fail while a set on another thread succeeds, depending on when ocx changes.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(204)]
        public virtual bool ConvertTabsToCols
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ConvertTabsToCols", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ConvertTabsToCols;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ConvertTabsToCols", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ConvertTabsToCols = value;
            }
        }
        
        /// <summary>
        /// Typed as object, so the compiler checks nothing about the value's type. Whatever the
        /// caller passes reaches ocx.CurrentParent without conversion on this side, and any type
        /// mismatch surfaces only from the hosted object.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(205)]
        public virtual object CurrentParent
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CurrentParent", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CurrentParent;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CurrentParent", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.CurrentParent = value;
            }
        }
        
        /// <summary>
        /// Browsable(false) together with Hidden hides this member from both the Properties window
        /// and designer serialization. It stays public and callable from code, and goes through the
        /// same null guard.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        [DispId(206)]
        public virtual TListProLibCtl.TListDataObject _Dummy1
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("_Dummy1", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx._Dummy1;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("_Dummy1", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx._Dummy1 = value;
            }
        }
        
        /// <summary>
        /// Also hidden from the Properties window and the designer. The value is a TListValues
        /// object reference, which is handed to ocx and returned as is.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        [DispId(207)]
        public virtual TListProLibCtl.TListValues _Dummy2
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("_Dummy2", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx._Dummy2;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("_Dummy2", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx._Dummy2 = value;
            }
        }
        
        /// <summary>
        /// ComAliasName records that the COM side deals in stdole.StdPicture while .NET callers see
        /// System.Drawing.Image. The two accessors convert in opposite directions.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(208)]
        [ComAliasName("stdole.StdPicture")]
        public virtual System.Drawing.Image PicturePalette
        {
            // The getter fetches the COM picture and then converts it, so the Image returned is
            // built from the current ocx value on every call and is not cached by this property.
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("PicturePalette", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // GetPictureFromIPicture turns the COM picture into a .NET object. The explicit
                // cast to Image throws InvalidCastException if that result is of some other type.
                return ((System.Drawing.Image)(GetPictureFromIPicture(ocx.PicturePalette)));
            }
            // The setter converts before assigning, so ocx.PicturePalette never receives a
            // System.Drawing object directly.
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("PicturePalette", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The cast to stdole.StdPicture throws InvalidCastException when the converted
                // object is not a StdPicture, and in that case the assignment to ocx does not
                // happen.
                ocx.PicturePalette = ((stdole.StdPicture)(GetIPictureFromPicture(value)));
            }
        }
        
        /// <summary>
        /// The COM property is an unsigned 32-bit OLE colour, as the ComAliasName says, and the
        /// wrapper exposes it as System.Drawing.Color.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(209)]
        [ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color TransparentBitmapColor
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TransparentBitmapColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // GetColorFromOleColor maps the raw OLE value to a Color on each read. The result
                // is derived from ocx and is not stored here.
                return GetColorFromOleColor(ocx.TransparentBitmapColor);
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TransparentBitmapColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The reverse mapping: the Color is turned into its OLE number before it is
                // written, so a Color and the number read back from ocx are related only through
                // these two helpers.
                ocx.TransparentBitmapColor = GetOleColorFromColor(value);
            }
        }
        
        /// <summary>
        /// A bool pass-through that sits beside TransparentBitmapColor. This wrapper keeps no link
        /// between the two; whatever tie there is lives in the hosted object.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(210)]
        public virtual bool TransparentBitmap
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TransparentBitmap", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TransparentBitmap;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TransparentBitmap", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TransparentBitmap = value;
            }
        }
        
        /// <summary>
        /// Not browsable and not designer-serialized. It returns the TListReport object reference
        /// held by ocx, and the setter replaces it with the caller's reference.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        [DispId(213)]
        public virtual TListProLibCtl.TListReport Report
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Report", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Report;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Report", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Report = value;
            }
        }
        
        /// <summary>
        /// Same hidden pattern as Report. The getter returns the reference ocx gives back, so
        /// changes made through that object are changes to whatever ocx holds, not to a copy kept
        /// by this wrapper.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(214)]
        public virtual TListProLibCtl.TListCellDef DefItemCellDef
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DefItemCellDef", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DefItemCellDef;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DefItemCellDef", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.DefItemCellDef = value;
            }
        }
        
        /// <summary>
        /// An int pass-through with no range check here. Negative or out-of-range numbers go to ocx
        /// unchanged, and any rejection comes from the hosted object.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(215)]
        public virtual int VisualRoot
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("VisualRoot", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.VisualRoot;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("VisualRoot", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.VisualRoot = value;
            }
        }
        
        /// <summary>
        /// An int pass-through. Any unit or limit on the delay is applied, if at all, by ocx,
        /// because this accessor adds nothing.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(216)]
        public virtual int ToolTipsDelay
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ToolTipsDelay", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ToolTipsDelay;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ToolTipsDelay", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ToolTipsDelay = value;
            }
        }
        
        /// <summary>
        /// An int pass-through. The getter reports what ocx stores, which need not equal the last
        /// value set if ocx adjusts it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(218)]
        public virtual int ExpandToLevel
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExpandToLevel", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ExpandToLevel;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExpandToLevel", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ExpandToLevel = value;
            }
        }
        
        /// <summary>
        /// An enum-typed pass-through using EAutoDragMode. It pairs with the AutoDragRequest and
        /// AutoDragComplete events below only through the hosted object.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(219)]
        public virtual TListProLibCtl.EAutoDragMode AutoDragMode
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("AutoDragMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AutoDragMode;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("AutoDragMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.AutoDragMode = value;
            }
        }
        
        /// <summary>
        /// An enum-typed pass-through. The guard message names DragIconStyle so a failure points at
        /// this accessor.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(221)]
        public virtual TListProLibCtl.EDragIconStyle DragIconStyle
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DragIconStyle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DragIconStyle;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DragIconStyle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.DragIconStyle = value;
            }
        }
        
        /// <summary>
        /// An enum-typed pass-through of EModifications. The value is forwarded as a single enum
        /// value; this code does not split or combine flags.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(224)]
        public virtual TListProLibCtl.EModifications Modifications
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Modifications", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Modifications;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Modifications", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Modifications = value;
            }
        }
        
        /// <summary>
        /// An enum-typed pass-through of EWheelScrollStyle. It is independent of the
        /// MouseWheelEvent subscription below as far as this class is concerned.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(230)]
        public virtual TListProLibCtl.EWheelScrollStyle WheelScrolling
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("WheelScrolling", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.WheelScrolling;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("WheelScrolling", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.WheelScrolling = value;
            }
        }
        
        /// <summary>
        /// An enum-typed pass-through of EEditingMode. The GridCell… and ItemEditingChange events
        /// further down are wired separately and are not enabled by this setter on the wrapper
        /// side.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(231)]
        public virtual TListProLibCtl.EEditingMode EditingMode
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("EditingMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.EditingMode;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("EditingMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.EditingMode = value;
            }
        }
        
        /// <summary>
        /// Another OLE-colour property, converted through GetColorFromOleColor and
        /// GetOleColorFromColor like TransparentBitmapColor.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(236)]
        [ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color TreeLinesHighlightColor
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TreeLinesHighlightColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Converted on every read from the uint that ocx returns, so two reads give equal
                // Colors only if ocx holds the same number.
                return GetColorFromOleColor(ocx.TreeLinesHighlightColor);
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TreeLinesHighlightColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TreeLinesHighlightColor = GetOleColorFromColor(value);
            }
        }
        
        /// <summary>
        /// Same conversion pair as TreeLinesHighlightColor. The two colours are stored on ocx
        /// separately and this wrapper does not keep them in step.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(237)]
        [ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color TreeLinesShadowColor
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TreeLinesShadowColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(ocx.TreeLinesShadowColor);
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TreeLinesShadowColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TreeLinesShadowColor = GetOleColorFromColor(value);
            }
        }
        
        /// <summary>
        /// An enum-typed pass-through of EOLEDragMode, separate from OLEDropMode above. Setting one
        /// does not touch the other here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(238)]
        public virtual TListProLibCtl.EOLEDragMode OLEDragMode
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OLEDragMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.OLEDragMode;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OLEDragMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.OLEDragMode = value;
            }
        }
        
        /// <summary>
        /// An enum-typed pass-through of EKbdActivation with the usual null guard on both paths.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(240)]
        public virtual TListProLibCtl.EKbdActivation KeyboardActivation
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("KeyboardActivation", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.KeyboardActivation;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("KeyboardActivation", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.KeyboardActivation = value;
            }
        }
        
        /// <summary>
        /// An enum-typed pass-through of EDrawFocusStyle. Note that the property name and the enum
        /// name differ; the code links them only by type.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(241)]
        public virtual TListProLibCtl.EDrawFocusStyle FocusRectStyle
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FocusRectStyle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.FocusRectStyle;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FocusRectStyle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.FocusRectStyle = value;
            }
        }
        
        /// <summary>
        /// An int pass-through. It is read and written on its own, so keeping it within
        /// ScrollHRange is left to ocx.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(242)]
        public virtual int ScrollHPosition
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ScrollHPosition", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ScrollHPosition;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ScrollHPosition", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ScrollHPosition = value;
            }
        }
        
        /// <summary>
        /// An int pass-through of the horizontal range number, unconverted and unchecked here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(243)]
        public virtual int ScrollHRange
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ScrollHRange", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ScrollHRange;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ScrollHRange", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ScrollHRange = value;
            }
        }
        
        /// <summary>
        /// An int pass-through, with the same independence from ScrollVRange as the horizontal pair
        /// has.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(244)]
        public virtual int ScrollVPosition
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ScrollVPosition", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ScrollVPosition;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ScrollVPosition", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ScrollVPosition = value;
            }
        }
        
        /// <summary>
        /// An int pass-through. A caller that sets both the range and the position does so in two
        /// separate COM calls, and each can fail on its own guard.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(245)]
        public virtual int ScrollVRange
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ScrollVRange", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ScrollVRange;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ScrollVRange", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ScrollVRange = value;
            }
        }
        
        /// <summary>
        /// A bool pass-through. The wrapper itself takes no action on the flag; it only forwards
        /// the value to ocx.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(247)]
        public virtual bool WarningForUnsupportedOperatingSystem
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("WarningForUnsupportedOperatingSystem", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.WarningForUnsupportedOperatingSystem;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("WarningForUnsupportedOperatingSystem", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.WarningForUnsupportedOperatingSystem = value;
            }
        }
        
        /// <summary>
        /// Not browsable and not serialized. It returns the TListNodes reference from ocx, and the
        /// setter hands a caller-supplied TListNodes to ocx.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(225)]
        public virtual TListProLibCtl.TListNodes Root
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Root", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Root;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Root", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Root = value;
            }
        }
        
        /// <summary>
        /// A custom event accessor that stores subscribers in preparePageEventHandler instead of a
        /// compiler-generated field. Raising the event means invoking that field.
        /// </summary>
        public event _DTList7Events_PreparePageEventHandler PreparePage
        {
            // MethodImplOptions.Synchronized on an instance accessor locks this object for the
            // call, so add and remove on any event in this class run one at a time and none
            // overwrites another's update to a handler field.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                // Delegate.Combine returns value when the field is null and returns the field when
                // value is null, so adding null does nothing. Adding the same handler twice lists
                // it twice, and it then runs twice.
                this.preparePageEventHandler = ((_DTList7Events_PreparePageEventHandler)(System.Delegate.Combine(this.preparePageEventHandler, value)));
            }
            // Remove takes the same lock as add, because both rewrite the field in a
            // read-combine-write step that would lose updates if the two interleaved.
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                // Delegate.Remove drops the last matching occurrence. For example, a list of A, B,
                // A becomes A, B. Removing a handler that is not present leaves the field
                // unchanged, and removing the only handler sets the field to null.
                this.preparePageEventHandler = ((_DTList7Events_PreparePageEventHandler)(System.Delegate.Remove(this.preparePageEventHandler, value)));
            }
        }
        
        /// <summary>
        /// Same synchronized Combine and Remove pattern, using autoDragRequestEventHandler as the
        /// backing store.
        /// </summary>
        public event _DTList7Events_AutoDragRequestEventHandler AutoDragRequest
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.autoDragRequestEventHandler = ((_DTList7Events_AutoDragRequestEventHandler)(System.Delegate.Combine(this.autoDragRequestEventHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.autoDragRequestEventHandler = ((_DTList7Events_AutoDragRequestEventHandler)(System.Delegate.Remove(this.autoDragRequestEventHandler, value)));
            }
        }
        
        /// <summary>
        /// Subscribers are kept in autoDragCompleteEventHandler. Add and remove behave as described
        /// for PreparePage, including null fields and duplicate handlers.
        /// </summary>
        public event _DTList7Events_AutoDragCompleteEventHandler AutoDragComplete
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.autoDragCompleteEventHandler = ((_DTList7Events_AutoDragCompleteEventHandler)(System.Delegate.Combine(this.autoDragCompleteEventHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.autoDragCompleteEventHandler = ((_DTList7Events_AutoDragCompleteEventHandler)(System.Delegate.Remove(this.autoDragCompleteEventHandler, value)));
            }
        }
        
        /// <summary>
        /// The backing field is titlesResizeEventHandler. Both accessors lock this instance before
        /// rewriting it.
        /// </summary>
        public event _DTList7Events_TitlesResizeEventHandler TitlesResize
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.titlesResizeEventHandler = ((_DTList7Events_TitlesResizeEventHandler)(System.Delegate.Combine(this.titlesResizeEventHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.titlesResizeEventHandler = ((_DTList7Events_TitlesResizeEventHandler)(System.Delegate.Remove(this.titlesResizeEventHandler, value)));
            }
        }
        
        /// <summary>
        /// The public name is MouseWheelEvent, but the field is mouseWheelEventHandler. Code that
        /// subscribes uses the event name, and code that raises uses the field.
        /// </summary>
        public event _DTList7Events_MouseWheelEventHandler MouseWheelEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.mouseWheelEventHandler = ((_DTList7Events_MouseWheelEventHandler)(System.Delegate.Combine(this.mouseWheelEventHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.mouseWheelEventHandler = ((_DTList7Events_MouseWheelEventHandler)(System.Delegate.Remove(this.mouseWheelEventHandler, value)));
            }
        }
        
        /// <summary>
        /// Editing-request subscribers are stored in gridCellRequestEditingEventHandler under the
        /// same per-instance lock.
        /// </summary>
        public event _DTList7Events_GridCellRequestEditingEventHandler GridCellRequestEditing
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.gridCellRequestEditingEventHandler = ((_DTList7Events_GridCellRequestEditingEventHandler)(System.Delegate.Combine(this.gridCellRequestEditingEventHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.gridCellRequestEditingEventHandler = ((_DTList7Events_GridCellRequestEditingEventHandler)(System.Delegate.Remove(this.gridCellRequestEditingEventHandler, value)));
            }
        }
        
        /// <summary>
        /// Stored in gridCellAfterEditingEventHandler. Removing a handler twice removes two
        /// occurrences if it was added twice; otherwise the second removal does nothing.
        /// </summary>
        public event _DTList7Events_GridCellAfterEditingEventHandler GridCellAfterEditing
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.gridCellAfterEditingEventHandler = ((_DTList7Events_GridCellAfterEditingEventHandler)(System.Delegate.Combine(this.gridCellAfterEditingEventHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.gridCellAfterEditingEventHandler = ((_DTList7Events_GridCellAfterEditingEventHandler)(System.Delegate.Remove(this.gridCellAfterEditingEventHandler, value)));
            }
        }
        
        /// <summary>
        /// Key-down subscribers for cell editing live in gridCellEditingKeyDownEventHandler,
        /// guarded by the shared instance lock.
        /// </summary>
        public event _DTList7Events_GridCellEditingKeyDownEventHandler GridCellEditingKeyDown
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.gridCellEditingKeyDownEventHandler = ((_DTList7Events_GridCellEditingKeyDownEventHandler)(System.Delegate.Combine(this.gridCellEditingKeyDownEventHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.gridCellEditingKeyDownEventHandler = ((_DTList7Events_GridCellEditingKeyDownEventHandler)(System.Delegate.Remove(this.gridCellEditingKeyDownEventHandler, value)));
            }
        }
        
        /// <summary>
        /// Key-press subscribers are kept apart from key-down and key-up in
        /// gridCellEditingKeyPressEventHandler, so each list changes independently.
        /// </summary>
        public event _DTList7Events_GridCellEditingKeyPressEventHandler GridCellEditingKeyPress
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.gridCellEditingKeyPressEventHandler = ((_DTList7Events_GridCellEditingKeyPressEventHandler)(System.Delegate.Combine(this.gridCellEditingKeyPressEventHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.gridCellEditingKeyPressEventHandler = ((_DTList7Events_GridCellEditingKeyPressEventHandler)(System.Delegate.Remove(this.gridCellEditingKeyPressEventHandler, value)));
            }
        }
        
        /// <summary>
        /// Key-up subscribers are stored in gridCellEditingKeyUpEventHandler with the same Combine
        /// and Remove rules.
        /// </summary>
        public event _DTList7Events_GridCellEditingKeyUpEventHandler GridCellEditingKeyUp
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.gridCellEditingKeyUpEventHandler = ((_DTList7Events_GridCellEditingKeyUpEventHandler)(System.Delegate.Combine(this.gridCellEditingKeyUpEventHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.gridCellEditingKeyUpEventHandler = ((_DTList7Events_GridCellEditingKeyUpEventHandler)(System.Delegate.Remove(this.gridCellEditingKeyUpEventHandler, value)));
            }
        }
        
        /// <summary>
        /// The backing field is gridCellEditingChangeEventHandler. A null field after the last
        /// removal means no handler is attached.
        /// </summary>
        public event _DTList7Events_GridCellEditingChangeEventHandler GridCellEditingChange
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.gridCellEditingChangeEventHandler = ((_DTList7Events_GridCellEditingChangeEventHandler)(System.Delegate.Combine(this.gridCellEditingChangeEventHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.gridCellEditingChangeEventHandler = ((_DTList7Events_GridCellEditingChangeEventHandler)(System.Delegate.Remove(this.gridCellEditingChangeEventHandler, value)));
            }
        }
        
        /// <summary>
        /// Item-level editing changes use their own field, itemEditingChangeEventHandler, separate
        /// from the grid-cell editing change list above.
        /// </summary>
        public event _DTList7Events_ItemEditingChangeEventHandler ItemEditingChange
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                // As with every event here, the cast back to the specific delegate type succeeds
                // for a null result, so emptying the list leaves the field null and does not
                // throw.
                this.itemEditingChangeEventHandler = ((_DTList7Events_ItemEditingChangeEventHandler)(System.Delegate.Combine(this.itemEditingChangeEventHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.itemEditingChangeEventHandler = ((_DTList7Events_ItemEditingChangeEventHandler)(System.Delegate.Remove(this.itemEditingChangeEventHandler, value)));
            }
        }
    }
}
