/*
 * Declares managed views of ActiveX controls and their hidden interfaces so that .NET code can
 * drive them through COM interop. Each ComImport interface carries a GUID and a DispId for every
 * member, and the runtime uses these to find that member on the native object. Extern members have
 * no managed body: calls are forwarded by the runtime to the COM object, not run as C#. The
 * coclasses list the interfaces they implement and, through ComSourceInterfaces, the event
 * interface whose callbacks reach handlers attached with their add_ and remove_ methods. Values
 * cross the boundary as BSTR strings, 32-bit colour values, object arrays and interface pointers
 * from the AnsurTypeLib, MSComctlLib and stdole libraries.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ansurView
{
    /// <summary>
    /// Hidden interface for a horizontal splitter. No InterfaceType attribute is given, so it is
    /// treated as dual. The order of the members below therefore fixes their vtable slots and must
    /// match the control's type library: reordering or inserting a member would make early-bound
    /// calls land in the wrong slot.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [Guid("17EF498A-647E-11D4-BF79-0050DA3393D8")]
    public interface _XSplitterH
    {
        /// <summary>
        /// A property, its getter and its setter all carry the same DispId, and late-bound callers
        /// reach the property through that number. Each DispId must stay exactly as the type
        /// library defines it.
        /// </summary>
        [DispId(1745027076)]
        bool Border
        {
            [DispId(1745027076)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // [In] on the setter's value makes it a one-way argument into the control; nothing is
            // copied back to the caller.
            [DispId(1745027076)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }

        [DispId(1745027075)]
        bool Enabled
        {
            [DispId(1745027075)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1745027075)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }

        /// <summary>
        /// TopMin, BottomMin and SplitScale are single-precision floats. No unit or range is
        /// declared here, so this declaration places no limit on the values assigned.
        /// </summary>
        [DispId(1745027074)]
        float TopMin
        {
            [DispId(1745027074)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1745027074)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }

        [DispId(1745027073)]
        float BottomMin
        {
            [DispId(1745027073)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1745027073)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }

        [DispId(1745027072)]
        float SplitScale
        {
            [DispId(1745027072)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1745027072)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }

        /// <summary>
        /// BackColor is tagged with the stdole OLE_COLOR alias but carried as a 32-bit unsigned
        /// integer. A System.Drawing colour must be converted to its OLE form first, for example
        /// with ColorTranslator.ToOle, and the int result cast to uint.
        /// </summary>
        [DispId(1745027077)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint BackColor
        {
            [DispId(1745027077)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            get;
            [DispId(1745027077)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            [param: ComAliasName("stdole.OLE_COLOR")]
            set;
        }
    }

    /// <summary>
    /// Vertical counterpart of _XSplitterH. It has LeftMin and RightMin in place of TopMin and
    /// BottomMin and no Enabled property. Its DispIds are numbered differently, so code that calls
    /// a member by DispId on one splitter cannot be reused on the other.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [Guid("17EF49A6-647E-11D4-BF79-0050DA3393D8")]
    public interface _XSplitterV
    {
        [DispId(1745027075)]
        bool Border
        {
            [DispId(1745027075)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1745027075)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }

        [DispId(1745027074)]
        float LeftMin
        {
            [DispId(1745027074)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1745027074)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }

        [DispId(1745027073)]
        float RightMin
        {
            [DispId(1745027073)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1745027073)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }

        [DispId(1745027072)]
        float SplitScale
        {
            [DispId(1745027072)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1745027072)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }

        /// <summary>
        /// Here BackColor has DispId 1745027076, which on _XSplitterH belongs to Border, while
        /// Border on this interface is 1745027075.
        /// </summary>
        [DispId(1745027076)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint BackColor
        {
            [DispId(1745027076)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            get;
            [DispId(1745027076)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            [param: ComAliasName("stdole.OLE_COLOR")]
            set;
        }
    }

    /// <summary>
    /// Coclass for a list of standards. ClassInterface None means no automatic class interface is
    /// generated, so members are reached only through the interfaces listed. The
    /// ComSourceInterfaces string names the event interface as a null-separated list ended by a
    /// double null.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FControl)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("ansurView.__XStandardList\0\0")]
    [Guid("7E2BDF99-AFFC-11D3-BF79-0050DA3393D8")]
    public class XStandardListClass : _XStandardList, XStandardList, __XStandardList_Event
    {
        /// <summary>
        /// ItemValue is an indexed COM property. C# cannot declare named indexed properties, so it
        /// appears as the SpecialName accessor get_ItemValue, which takes the item index.
        /// </summary>
        [DispId(1745027074)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool get_ItemValue([In] int lIdx);

        /// <summary>
        /// The test element is passed as an interface pointer, so the control receives a reference
        /// to the caller's COM object rather than a marshalled copy.
        /// </summary>
        [DispId(1610809353)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ShowElement([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestElement iteOwner);

        [DispId(1610809354)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SelectStandards([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IStandardColl iscSelection);

        /// <summary>
        /// GetSelected returns nothing, and its collection parameter is [In] only. The selected
        /// standards can come back only by being written into the collection object that the caller
        /// supplies, so the caller creates that collection first.
        /// </summary>
        [DispId(1610809355)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetSelected([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IStandardColl isc);

        /// <summary>
        /// add_ and remove_ stand in for a C# event declaration. A handler is detached by passing
        /// an equal delegate to remove_SelectionChange.
        /// </summary>
        public virtual extern void add_SelectionChange(__XStandardList_SelectionChangeEventHandler handler);
        public virtual extern void remove_SelectionChange(__XStandardList_SelectionChangeEventHandler handler);

        [DispId(1745027077)] public virtual extern bool FullRowSelect { get; set; }
        /// <summary>
        /// ItemCount has only a getter and Filter only a setter, so the filter that was assigned
        /// cannot be read back through this class.
        /// </summary>
        [DispId(1745027075)] public virtual extern int ItemCount { get; }
        [DispId(1745027073)] public virtual extern AnsurTypeLib.IStandardColl Filter { set; }
        /// <summary>
        /// Value is a COM property with two parameters. The getter takes both strings by reference
        /// and returns a bool. The setter takes the same two strings followed by the bool being
        /// assigned, because a COM property put passes the new value last.
        /// </summary>
        public virtual extern bool get_Value(ref string sAlpha, ref string sComplete);
        public virtual extern void set_Value(ref string sAlpha, ref string sComplete, bool param0);
        [DispId(1745027080)] public virtual extern bool Enabled { get; set; }
        [DispId(1745027079)] public virtual extern bool HideSelection { get; set; }
        [DispId(1745027078)] public virtual extern bool Locked { get; set; }
    }

    /// <summary>
    /// Coclass for a status bar whose Click and LngSelect notifications are received by attaching
    /// handlers with the add_ methods below.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FControl)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("ansurView.__XStatusBar\0\0")]
    [Guid("7E2BDFB4-AFFC-11D3-BF79-0050DA3393D8")]
    public class XStatusBarClass : _XStatusBar, XStatusBar, __XStatusBar_Event
    {
        [DispId(1745027074)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_Caption();

        /// <summary>
        /// The setter takes the caption by reference, in and out. After the call the caller's
        /// variable may hold a value written by the control, so pass a separate variable when the
        /// original string must be kept.
        /// </summary>
        [DispId(1745027074)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_Caption([In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string p0);

        [DispId(1745027073)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_Establishment([In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string p0);

        [DispId(1745027073)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_Establishment();

        /// <summary>
        /// Both the caption and the file name go in and can come back changed by reference, and the
        /// result is a third, separately returned string.
        /// </summary>
        [DispId(1610809347)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string TruncFileName([In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string sCap, [In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string sfn);

        public virtual extern void add_Click(__XStatusBar_ClickEventHandler handler);
        public virtual extern void remove_Click(__XStatusBar_ClickEventHandler handler);
        public virtual extern void add_LngSelect(__XStatusBar_LngSelectEventHandler handler);
        public virtual extern void remove_LngSelect(__XStatusBar_LngSelectEventHandler handler);

        /// <summary>
        /// ProgBar is exposed only as object, so its members must be reached by late binding or by
        /// a cast to an interface that the returned object implements.
        /// </summary>
        [DispId(1745027072)] public virtual extern object ProgBar { get; }
    }

    /// <summary>
    /// Coclass that exposes a window handle, a flag per message number and a WndProc event, plus
    /// CallWndProc, which takes a message and its two parameters.
    /// </summary>
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FControl)]
    [Guid("17EF4911-647E-11D4-BF79-0050DA3393D8")]
    [ComSourceInterfaces("ansurView.__XSubClasser\0\0")]
    public class XSubClasserClass : _XSubClasser, XSubClasser, __XSubClasser_Event
    {
        /// <summary>
        /// Msg, wParam and lParam are 32-bit ints passed by reference, so the caller sees any
        /// change the control makes. Values wider than 32 bits cannot be carried through this
        /// signature.
        /// </summary>
        [DispId(1610809346)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int CallWndProc([In] [Out] ref int Msg, [In] [Out] ref int wParam, [In] [Out] ref int lParam);

        public virtual extern void add_WndProc(__XSubClasser_WndProcEventHandler handler);
        public virtual extern void remove_WndProc(__XSubClasser_WndProcEventHandler handler);

        /// <summary>
        /// hWnd is an int, not an IntPtr. A handle is passed as its 32-bit value, for example
        /// through IntPtr.ToInt32, which throws OverflowException on a 64-bit process when the
        /// handle does not fit.
        /// </summary>
        public virtual extern int hWnd { get; set; }
        /// <summary>
        /// Messages is indexed by message number. set_Messages(iMessage, value) assigns the flag
        /// for that number and get_Messages reads it, with the assigned value again coming last.
        /// </summary>
        public virtual extern bool get_Messages(int iMessage);
        public virtual extern void set_Messages(int iMessage, bool param0);
    }

    /// <summary>
    /// On this class Picture can only be assigned by value through let_Picture, because no getter
    /// is declared here. XTestGuideInfo___v0 declares both get and set.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FControl)]
    [ComSourceInterfaces("ansurView.__XTestGuideInfo\0\0")]
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("7E2BDFBA-AFFC-11D3-BF79-0050DA3393D8")]
    public class XTestGuideInfoClass : _XTestGuideInfo, XTestGuideInfo, __XTestGuideInfo_Event
    {
        [DispId(1745027073)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void let_Picture([In] [MarshalAs(UnmanagedType.Interface)] stdole.StdPicture p0);

        [DispId(1745027072)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_MtiToolTip();

        [DispId(1745027072)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_MtiToolTip([In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string p0);

        /// <summary>
        /// Initialize hands the control an IElementInfo interface pointer that it displays from.
        /// </summary>
        [DispId(1610809346)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Initialize([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IElementInfo ieiInfo);
    }

    /// <summary>
    /// Hidden interface that declares Picture twice under DispId 1745027073: once as a property
    /// with get and set, and once as let_Picture. In COM terms the set accessor is the by-reference
    /// put and let_Picture the by-value put. It also adds Border, which XTestGuideInfoClass does
    /// not declare.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [Guid("17EF499D-647E-11D4-BF79-0050DA3393D8")]
    public interface XTestGuideInfo___v0
    {
        stdole.StdPicture Picture
        {
            [DispId(1745027073)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
            [DispId(1745027073)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            [param: MarshalAs(UnmanagedType.Interface)]
            set;
        }

        [DispId(1745027073)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void let_Picture([In] [MarshalAs(UnmanagedType.Interface)] stdole.StdPicture p0);

        /// <summary>
        /// MtiToolTip appears as SpecialName accessors rather than a C# property because its setter
        /// takes the string by reference, which a C# property setter cannot do.
        /// </summary>
        [DispId(1745027072)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_MtiToolTip();

        [DispId(1745027072)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void set_MtiToolTip([In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string p0);

        [DispId(1610809346)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Initialize([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IElementInfo ieiInfo);

        [DispId(1745027075)]
        bool Border
        {
            [DispId(1745027075)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1745027075)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }
    }

    /// <summary>
    /// Coclass for test-guide settings. Change notifications are received by attaching a handler
    /// with add_Change.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FControl)]
    [Guid("8ADA1DFD-A9A3-11D4-BF7A-0001029EEF77")]
    [ComSourceInterfaces("ansurView.__XTestGuideSettings\0\0")]
    [ComImport]
    public class XTestGuideSettingsClass : _XTestGuideSettings, XTestGuideSettings, __XTestGuideSettings_Event
    {
        /// <summary>
        /// Initialize takes the ITestGuideSettings object as an interface pointer, so the control
        /// works on the caller's object and not on a copy.
        /// </summary>
        [DispId(1610809345)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Initialize([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestGuideSettings itgSettings);

        public virtual extern void add_Change(__XTestGuideSettings_ChangeEventHandler handler);
        public virtual extern void remove_Change(__XTestGuideSettings_ChangeEventHandler handler);

        [DispId(1745027072)] public virtual extern bool Locked { get; set; }
    }

    /// <summary>
    /// Coclass for a test wizard that is given its text as an array of objects and can highlight
    /// all items or chosen ones.
    /// </summary>
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FControl)]
    [Guid("845E580B-8334-11D4-BF79-0001029EEF77")]
    [ComSourceInterfaces("ansurView.__XTestWizard\0\0")]
    public class XTestWizardClass : _XTestWizard, XTestWizard, __XTestWizard_Event
    {
        /// <summary>
        /// asInfoText is an object array passed by reference and marshalled as a SAFEARRAY of
        /// VARIANTs. Because it is [In][Out], the control may replace the array, so read the
        /// caller's variable again after the call.
        /// </summary>
        [DispId(1610809346)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Initialize([In] [Out] ref object[] asInfoText);

        /// <summary>
        /// fHighlight defaults to true, so HighLightAll() with no argument is the same as
        /// HighLightAll(true). The default value is compiled into each call site.
        /// </summary>
        [DispId(1610809347)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void HighLightAll([In] bool fHighlight = true);

        /// <summary>
        /// Items use the same by-reference object array form as Initialize; this signature does not
        /// fix the element type of each entry.
        /// </summary>
        [DispId(1610809348)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void HighLightItem([In] [Out] ref object[] iItems);

        /// <summary>
        /// Unlike on the splitters, BackColor here carries no OLE_COLOR alias, though it is still a
        /// 32-bit unsigned value.
        /// </summary>
        [DispId(1745027073)] public virtual extern uint BackColor { get; set; }
        [DispId(1745027072)] public virtual extern bool Border { get; set; }
    }

    /// <summary>
    /// Variant of the wizard that is initialized from a single string instead of an object array
    /// and exposes its window handle read-only as an int.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FControl)]
    [ComSourceInterfaces("ansurView.__XTestWizardRTF\0\0")]
    [Guid("03D6F9E3-BCFF-11D5-9B30-0050DA3393D8")]
    [ComImport]
    public class XTestWizardRTFClass : _XTestWizardRTF, XTestWizardRTF, __XTestWizardRTF_Event
    {
        [DispId(1610809347)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Initialize([In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string sInfoText);

        [DispId(1745027074)] public virtual extern uint BackColor { get; set; }
        [DispId(1745027073)] public virtual extern bool Border { get; set; }
        [DispId(1745027072)] public virtual extern int hWnd { get; }
    }

    /// <summary>
    /// FDual and FDispatchable make the interface callable both through its vtable and through
    /// IDispatch, so both member order and DispIds must match the type library. FNonExtensible
    /// marks it as having no members beyond those described.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [Guid("17EF497B-647E-11D4-BF79-0050DA3393D8")]
    public interface _XActivityList
    {
        /// <summary>
        /// As with the standard list, the selection is written into the IActivities object the
        /// caller passes in, since nothing is returned.
        /// </summary>
        [DispId(1610809345)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetSelected([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IActivities iasReturn);

        /// <summary>
        /// iasFilter is optional. When a caller leaves it out, the call is made with no filter
        /// collection instead of a real one.
        /// </summary>
        [DispId(1610809346)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ShowActivities([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IActivities iasShow, [In] [Optional] [MarshalAs(UnmanagedType.Interface)] [IDispatchConstant] AnsurTypeLib.IActivities iasFilter);

        /// <summary>
        /// The template definitions come first and the owning test element second; swapping them
        /// would not compile, because the types differ.
        /// </summary>
        [DispId(1610809347)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ShowElement([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IActivities iasTplDef, [In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestElement iteOwner);

        [DispId(1610809348)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SelectActivities([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IActivities iasSelect);

        [DispId(1745027072)] bool Locked { get; set; }
    }

    /// <summary>
    /// Interface for a tree view built on MSComctlLib nodes. Node arguments and results are
    /// MSComctlLib.Node interface pointers, such as those obtained from Nodes or SelectedItem.
    /// </summary>
    [ComImport]
    [Guid("17EF4997-647E-11D4-BF79-0050DA3393D8")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _XDDTreeView
    {
        [DispId(1610809351)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CollapseAll();

        [DispId(1610809352)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void DeleteNode([In] [MarshalAs(UnmanagedType.Interface)] MSComctlLib.Node nodSel);

        [DispId(1610809353)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ExpandAll();

        [DispId(1610809354)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void HideNode([In] [MarshalAs(UnmanagedType.Interface)] MSComctlLib.Node nodSel);

        /// <summary>
        /// iRelation is a 16-bit value passed in and out, so a constant of another integer type
        /// needs a cast to short and the variable may change after the call. The result is a
        /// separate Node reference.
        /// </summary>
        [DispId(1610809355)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        MSComctlLib.Node MoveNode([In] [MarshalAs(UnmanagedType.Interface)] MSComctlLib.Node nodSel, [In] [MarshalAs(UnmanagedType.Interface)] MSComctlLib.Node nodRel, [In] [Out] ref short iRelation);

        [DispId(1610809356)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ShowNode([In] [MarshalAs(UnmanagedType.Interface)] MSComctlLib.Node nodSel);

        [DispId(1610809357)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Refresh();

        /// <summary>
        /// DragNode, Nodes and SelectedItem have getters only; they are read from the control and
        /// cannot be assigned.
        /// </summary>
        [DispId(1745027078)] MSComctlLib.Node DragNode { get; }
        [DispId(1745027077)] bool Locked { get; set; }
        [DispId(1745027076)] MSComctlLib.Nodes Nodes { get; }
        /// <summary>
        /// NodeImages is typed as object, so any value can be assigned at compile time; which
        /// object the control accepts is not fixed by this declaration.
        /// </summary>
        [DispId(1745027075)] object NodeImages { get; set; }
        [DispId(1745027074)] MSComctlLib.Node SelectedItem { get; }
        [DispId(1745027073)] bool Enabled { get; set; }
        [DispId(1745027072)] bool HideSelection { get; set; }
    }

    [ComImport]
    [Guid("EE116244-948A-11D4-BF79-0001029EEF77")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _XDropDown
    {
        /// <summary>
        /// Text is split into accessors because its setter takes the string by reference, so the
        /// caller's variable may be changed by the control.
        /// </summary>
        [DispId(1745027073)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_Text();

        [DispId(1745027073)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void set_Text([In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string p0);

        [DispId(1745027072)] bool Locked { get; set; }
    }

    /// <summary>
    /// Interface for an element-information control with InitLng, DisplayElement for an
    /// IElementInfo object, a Locked flag and a read-only window handle.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [Guid("FCDDA913-F50E-4850-8BFC-A6CE6F05742B")]
    public interface _XElementInfo
    {
        [DispId(1610809346)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void InitLng();

        [DispId(1610809347)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void DisplayElement([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IElementInfo ieiInfo);

        [DispId(1745027073)] bool Locked { get; set; }
        [DispId(1745027072)] int hWnd { get; }
    }

    /// <summary>
    /// Interface for an element-setup control. DisplayElement takes the test element first and the
    /// service activities second, and SelectTab chooses a tab by an EElementSetupTab value.
    /// </summary>
    [ComImport]
    [Guid("A817044B-C3BC-42E1-89C9-54AD1312A5DE")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _XElementSetup
    {
        [DispId(1610809346)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void DisplayElement([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestElement ite, [In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IActivities iasServEvs);

        [DispId(1610809347)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void InitLng();

        [DispId(1610809348)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SelectTab([In] EElementSetupTab eesTab);

        /// <summary>
        /// TabPlacement uses the MSComctlLib PlacementConstants enumeration and can be both read
        /// and assigned.
        /// </summary>
        [DispId(1745027073)] MSComctlLib.PlacementConstants TabPlacement { get; set; }
        [DispId(1745027072)] bool Locked { get; set; }
    }
}
