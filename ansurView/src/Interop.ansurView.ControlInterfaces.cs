/*
 * Declares managed views of COM interfaces exposed by a set of unmanaged controls, so .NET code
 * can call those controls through runtime callable wrappers. Fifteen of the seventeen interfaces
 * carry no InterfaceType attribute, so they default to dual: the runtime binds their members by
 * vtable slot in declaration order, and the DispIds serve late binding. The two dispatch-only
 * interfaces are reached only through IDispatch by DispId. The ComVisible(false) delegates repeat
 * the parameter lists of their methods, so managed handlers receive the same arguments. Strings
 * cross as BSTRs and objects marked Struct cross as VARIANTs, and many parameters are by ref in
 * both directions, so callers must pass variables the component may overwrite.
 */
namespace ansurView
{
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// AnsurTestGuideInfo Interface
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(0x10D0)))]
    [Guid("845E5807-8334-11D4-BF79-0001029EEF77")]
    public interface _XTestGuideInfo
    {
        
        /// <summary>
        /// Only a let accessor (property put by value) is declared under this DispId, so the
        /// picture can be assigned but there is no getter here to read it back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027073)]
        void let_Picture([In] [MarshalAs(UnmanagedType.Interface)] stdole.StdPicture p0);
        
        /// <summary>
        /// Reader half of one property: it shares its DispId with set_MtiToolTip below, which is
        /// how late binding pairs the two accessors. On this dual interface its position ahead of
        /// the setter also fixes its vtable slot, so the two must not be swapped.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027072)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_MtiToolTip();
        
        /// <summary>
        /// The text goes as a BSTR passed by reference in both directions. The caller must pass a
        /// string variable, and after the call that variable holds whatever the component left in
        /// it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027072)]
        void set_MtiToolTip([In] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string p0);
        
        /// <summary>
        /// An ordinary method, not an accessor: it takes an IElementInfo as an interface pointer
        /// that flows only from the caller to the component.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809346)]
        void Initialize([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IElementInfo ieiInfo);
    }
    
    /// <summary>
    /// AnsurTestGuideSettings Interface
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(0x10D0)))]
    [Guid("8ADA1DFC-A9A3-11D4-BF7A-0001029EEF77")]
    public interface _XTestGuideSettings
    {
        
        /// <summary>
        /// Same shape as the other Initialize methods: one type-library object is passed in as an
        /// interface pointer, In only, and nothing is returned.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809345)]
        void Initialize([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestGuideSettings itgSettings);

        /// <summary>
        /// Declared as a C# property, so it takes two consecutive vtable slots, getter then setter,
        /// both under this one DispId. By default, bool crosses COM as a VARIANT_BOOL.
        /// </summary>
        [DispId(1745027072)] bool Locked { get; set; }
    }
    
    /// <summary>
    /// AnsurTestWizard Interface
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(0x10D0)))]
    [Guid("845E580A-8334-11D4-BF79-0001029EEF77")]
    public interface _XTestWizard
    {
        
        /// <summary>
        /// The array goes by reference, and by default an object[] crosses COM as a SAFEARRAY of
        /// VARIANTs. Each element must therefore be a value that fits in a VARIANT, and the
        /// caller's variable may hold a different array after the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809346)]
        void Initialize([In] [Out()] ref object[] asInfoText);
        
        /// <summary>
        /// The default of true is compiled into each call site, so HighLightAll() with no argument
        /// passes true.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809347)]
        void HighLightAll([In] bool fHighlight = true);
        
        /// <summary>
        /// Takes its item list the same way Initialize takes its text: a by-ref object[] sent as a
        /// SAFEARRAY of VARIANTs, which the caller's variable may see replaced on return.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809348)]
        void HighLightItem([In] [Out()] ref object[] iItems);

        /// <summary>
        /// An unsigned 32-bit value. Its getter and setter share this DispId, and declaring it
        /// before Border places its vtable slots ahead of Border's.
        /// </summary>
        [DispId(1745027073)] uint BackColor { get; set; }
        /// <summary>
        /// A read-write bool. Its DispId is one below BackColor's, although its slots come after
        /// BackColor's in the vtable.
        /// </summary>
        [DispId(1745027072)] bool Border { get; set; }
    }
    
    /// <summary>
    /// AnsurTestWizardRTF Interface
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(0x10D0)))]
    [Guid("03D6F9E2-BCFF-11D5-9B30-0050DA3393D8")]
    public interface _XTestWizardRTF
    {
        
        /// <summary>
        /// Unlike _XTestWizard.Initialize, which takes an object array, this takes a single by-ref
        /// BSTR, so the caller passes one string variable that may come back changed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809347)]
        void Initialize([In] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string sInfoText);

        /// <summary>
        /// Same unsigned 32-bit property as on _XTestWizard but with its own DispId; the DispIds
        /// here count down from BackColor to hWnd.
        /// </summary>
        [DispId(1745027074)] uint BackColor { get; set; }
        [DispId(1745027073)] bool Border { get; set; }
        /// <summary>
        /// Only a getter is declared, so the value is read-only to managed code.
        /// </summary>
        [DispId(1745027072)] int hWnd { get; }
    }

    /// <summary>
    /// AnsurActivityList Interface
    /// </summary>
    [ComImport]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("17EF497C-647E-11D4-BF79-0050DA3393D8")]
    [TypeLibType(((short)(0x1090)))]
    public interface __XActivityList
    {
        #region Methods
        
        /// <summary>
        /// DispId 1 on a dispatch-only interface: the call goes through IDispatch::Invoke with this
        /// number, so the number must match the component. Both strings are by ref, so a handler
        /// can change them and the change flows back to the caller, while the EListChange value
        /// arrives by value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(1)]
        void SelectionChange([In] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string sActivity, [In] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string sEvent, [In] ansurView.EListChange elcSelection);
        #endregion

    }

    /// <summary>
    /// Event delegate for SelectionChange
    /// </summary>
    [ComVisible(false)]
    public delegate void __XActivityList_SelectionChangeEventHandler(
                    [In] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string sActivity, 
                    [In] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string sEvent, 
                    [In] EListChange elcSelection);
    
    /// <summary>
    /// AnsurDDTreeView Interface
    /// </summary>
    [ComImport]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("17EF4998-647E-11D4-BF79-0050DA3393D8")]
    [TypeLibType(((short)(0x1090)))]
    public interface __XDDTreeView
    {
        #region Methods

        /// <summary>
        /// The node arrives as an interface pointer. AllowedEffects is by ref, so whatever a
        /// handler writes into it goes back to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(1)]
        void NodeDragStart([In] [MarshalAs(UnmanagedType.Interface)] global::MSComctlLib.Node nodSel, [In] [Out()] ref int AllowedEffects);
        
        /// <summary>
        /// Arguments in a dispatch call are matched by position, so this parameter order must stay
        /// as declared. Data, effect, Button, Shift, State and Container are by ref and can be
        /// written back, while Node is in only.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        void NodeDragOver([In] [Out()] [MarshalAs(UnmanagedType.Interface)] ref global::MSComctlLib.DataObject Data, [In] [Out()] ref int effect, [In] [Out()] ref short Button, [In] [Out()] ref short Shift, [In] [Out()] ref short State, [In] [MarshalAs(UnmanagedType.Interface)] global::MSComctlLib.Node Node, [In] [Out()] ref bool Container);
        
        /// <summary>
        /// Matches __XDDTreeView_NodeDragDropEventHandler parameter for parameter, so a handler of
        /// that delegate type lines up with this DispId 3 call. nodRel and iRel are in only, and
        /// the other four can be written back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(3)]
        void NodeDragDrop(
                    [In] [Out()] [MarshalAs(UnmanagedType.Interface)] ref global::MSComctlLib.DataObject Data, 
                    [In] [Out()] ref int effect, 
                    [In] [Out()] ref short Button, 
                    [In] [Out()] ref short Shift, 
                    [In] [MarshalAs(UnmanagedType.Interface)] global::MSComctlLib.Node nodRel, 
                    [In] short iRel);
            
        /// <summary>
        /// The simplest of the four: one node passed in, nothing written back, DispId 4.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(4)]
        void NodeClick([In] [MarshalAs(UnmanagedType.Interface)] global::MSComctlLib.Node Node);

        #endregion
    }

    /// <summary>
    /// Event delegate for NodeClick
    /// </summary>
    [ComVisible(false)]
    public delegate void __XDDTreeView_NodeClickEventHandler([In] [MarshalAs(UnmanagedType.Interface)] global::MSComctlLib.Node Node);
    
    /// <summary>
    /// Event delegate for NodeDragDrop
    /// </summary>
    [ComVisible(false)]
    public delegate void __XDDTreeView_NodeDragDropEventHandler(
                    [In] [Out()] [MarshalAs(UnmanagedType.Interface)] ref global::MSComctlLib.DataObject Data, 
                    [In] [Out()] ref int effect, 
                    [In] [Out()] ref short Button, 
                    [In] [Out()] ref short Shift, 
                    [In] [MarshalAs(UnmanagedType.Interface)] global::MSComctlLib.Node nodRel, 
                    [In] short iRel);

    /// <summary>
    /// A dual interface whose DispIds skip values between members. Each DispId has to come from the
    /// component's type library, not be guessed from its neighbour.
    /// </summary>
    [ComImport]
    [Guid("5CFCF01F-75E9-4261-A129-4433D5C39957")]
    [TypeLibType(((short)(0x10D0)))]
    public interface _XLimitView
    {
        
        /// <summary>
        /// Passes an ILimitData in as an interface pointer; nothing is returned.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809348)]
        void ShowLimitData([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ILimitData ildLimits);
        
        /// <summary>
        /// All four strings are BSTRs passed by ref in both directions, so each of the four
        /// variables the caller supplies may hold new text after the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809349)]
        void DefineLimit([In] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string sKey, [In] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string sCaption, [In] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string sUnitList, [In] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string sOpList);
        
        /// <summary>
        /// The defaults are compiled into call sites: DisplayHelp() passes false and an empty
        /// string, and DisplayHelp(true) still passes the empty string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809354)]
        void DisplayHelp([In] bool fVisible = false, [In] [MarshalAs(UnmanagedType.BStr)] string sHelptxt = "");
        
        /// <summary>
        /// Arguments bind by position: EnableLimits() passes true, true, and EnableLimits(false)
        /// passes false for fHighLimit and true for fLowLimit.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809355)]
        void EnableLimits([In] bool fHighLimit = true, [In] bool fLowLimit = true);
        
        /// <summary>
        /// Takes no arguments and returns nothing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809390)]
        void ClearKeys();
        
        /// <summary>
        /// DisplayMenu() with no argument passes false.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809391)]
        void DisplayMenu([In] bool fDisplayMenu = false);
        
        /// <summary>
        /// The returned interface pointer comes back wrapped in a runtime callable wrapper, which
        /// holds a COM reference to the object until it is released.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809430)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AnsurTypeLib.ICustomControl GetICustom();
    }
    
    /// <summary>
    /// AnsurStandardList Interface
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(0x10D0)))]
    [Guid("17EF4974-647E-11D4-BF79-0050DA3393D8")]
    public interface _XStandardList
    {
        
        /// <summary>
        /// An indexed getter: lIdx selects the entry and a bool comes back. No matching setter is
        /// declared, so these values are read-only through this interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027074)]
        bool get_ItemValue([In] int lIdx);
        
        /// <summary>
        /// Passes the owning ITestElement in as an interface pointer.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809353)]
        void ShowElement([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestElement iteOwner);
        
        /// <summary>
        /// Passes an IStandardColl in as an interface pointer; the method returns nothing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809354)]
        void SelectStandards([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IStandardColl iscSelection);
        
        /// <summary>
        /// Takes the collection as an In interface pointer and returns nothing, so any result comes
        /// back only through the object the caller passed in.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809355)]
        void GetSelected([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IStandardColl isc);

        /// <summary>
        /// A read-write bool under its own DispId.
        /// </summary>
        [DispId(1745027077)] bool FullRowSelect { get; set; }
        /// <summary>
        /// Only a getter is declared, so the count cannot be set from managed code.
        /// </summary>
        [DispId(1745027075)] int ItemCount { get; }
        /// <summary>
        /// Only a setter is declared: a caller can assign an IStandardColl but cannot read it back.
        /// </summary>
        [DispId(1745027073)] AnsurTypeLib.IStandardColl Filter { set; }
        /// <summary>
        /// A parameterized property split into methods: two strings go by ref and a bool is
        /// returned. It has no DispId attribute, so on this dual interface only its vtable position
        /// identifies it.
        /// </summary>
        bool get_Value(ref string sAlpha, ref string sComplete);
        /// <summary>
        /// The new value comes last, as param0, after the two key strings, following COM's rule
        /// that a property put takes its value as the final argument.
        /// </summary>
        void set_Value(ref string sAlpha, ref string sComplete, bool param0);
        /// <summary>
        /// Enabled, HideSelection and Locked are read-write bools with descending DispIds.
        /// </summary>
        [DispId(1745027080)] bool Enabled { get; set; }
        [DispId(1745027079)] bool HideSelection { get; set; }
        [DispId(1745027078)] bool Locked { get; set; }
    }
    
    /// <summary>
    /// AnsurItemCollEdit Interface
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(0x10D0)))]
    [Guid("F803AB6D-8C59-4707-9016-E21F996B281C")]
    public interface _XItemCollEdit
    {
        
        /// <summary>
        /// Passes an IItemCollection in as an interface pointer; nothing is returned.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809347)]
        void ShowItems([In] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IItemCollection iic);
        
        /// <summary>
        /// Takes no arguments and returns nothing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809348)]
        void StartEdit();

        /// <summary>
        /// Enabled, FixLeftCol and Locked are read-write bools with DispIds counting down.
        /// </summary>
        [DispId(1745027074)] bool Enabled { get; set; }
        [DispId(1745027073)] bool FixLeftCol { get; set; }
        [DispId(1745027072)] bool Locked { get; set; }
        /// <summary>
        /// An unsigned 32-bit value with no DispId attribute, so it is identified only by its two
        /// vtable slots after Locked.
        /// </summary>
        uint BackColor { get; set; }
    }
    
    /// <summary>
    /// AnsurStatusBar Interface
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(0x10D0)))]
    [Guid("17EF499A-647E-11D4-BF79-0050DA3393D8")]
    public interface _XStatusBar
    {
        
        /// <summary>
        /// Getter for a property whose setter below shares the same DispId.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027074)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_Caption();
        
        /// <summary>
        /// The caption goes in as a by-ref BSTR, so the caller's variable may hold changed text
        /// afterwards.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027074)]
        void set_Caption([In] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string p0);
        
        /// <summary>
        /// Declared before its getter, the reverse of Caption above. Slot order on a dual interface
        /// follows declaration, so this order has to stay.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027073)]
        void set_Establishment([In] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string p0);
        
        /// <summary>
        /// Getter paired with set_Establishment by the shared DispId.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027073)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_Establishment();
        
        /// <summary>
        /// Returns a BSTR and also takes two by-ref BSTRs, so sCap and sfn can both be changed in
        /// place besides the result returned.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809347)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string TruncFileName([In] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string sCap, [In] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string sfn);

        /// <summary>
        /// A read-only property typed as object, so callers must cast it or use late binding to
        /// work with it.
        /// </summary>
        [DispId(1745027072)] object ProgBar { get; }
    }

    /// <summary>
    /// AnsurRichEdit Interface
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(0x10D0)))]
    [Guid("88917BF0-1448-4579-8263-1316521149ED")]
    public interface _XRichEdit
    {
        
        /// <summary>
        /// Text and TextRtf are each split into a get and a set accessor that share one DispId per
        /// property.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027073)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_Text();
        
        /// <summary>
        /// The new text goes as a by-ref BSTR, so pass a variable, which may come back changed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027073)]
        void set_Text([In] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string p0);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027072)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_TextRtf();
        
        /// <summary>
        /// Same pattern as set_Text, but for the other property's DispId.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027072)]
        void set_TextRtf([In] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string p0);
        
        /// <summary>
        /// CopySelection, CutSelection and PasteSelection take no arguments and have consecutive
        /// DispIds.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809356)]
        void CopySelection();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809357)]
        void CutSelection();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809358)]
        void PasteSelection();
        
        /// <summary>
        /// Takes no arguments and returns nothing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809359)]
        void SelectFont();
        
        /// <summary>
        /// Left is a plain float, but Top, Width and Height are VARIANTs passed by ref. Box them,
        /// for example object top = 120f, and pass variables. A null object crosses as an empty
        /// VARIANT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809360)]
        void Move([In] float Left, [In] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Top, [In] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Width, [In] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Height);
        
        /// <summary>
        /// Takes no arguments and returns nothing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809361)]
        void InsertHyperlink();
        
        /// <summary>
        /// The result is a VARIANT surfaced as object, so check its run-time type before casting.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809362)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object RemoveHyperlink();
    }
    
    /// <summary>
    /// AnsurLogoBarH Interface
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(0x10D0)))]
    [Guid("17EF49A3-647E-11D4-BF79-0050DA3393D8")]
    public interface _XLogoBarH
    {
        
        /// <summary>
        /// The reader for the Logo DispId; the two put forms below share this number.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027072)]
        [return: MarshalAs(UnmanagedType.Interface)]
        stdole.StdPicture get_Logo();
        
        /// <summary>
        /// A property put by value (let) under the Logo DispId. The picture reference goes by ref,
        /// so the caller's variable may be replaced.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027072)]
        void let_Logo([In] [Out()] [MarshalAs(UnmanagedType.Interface)] ref stdole.StdPicture p0);
        
        /// <summary>
        /// A property put by reference (set) under the same DispId as let_Logo. Late binding tells
        /// the two apart by the kind of put, and on this dual interface by slot.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027072)]
        void set_Logo([In] [Out()] [MarshalAs(UnmanagedType.Interface)] ref stdole.StdPicture p0);
    }

    /// <summary>
    /// AnsurLogoBarV Interface
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(0x10D0)))]
    [Guid("17EF49A0-647E-11D4-BF79-0050DA3393D8")]
    public interface _XLogoBarV
    {
        
        /// <summary>
        /// The same three Logo accessors and DispId as _XLogoBarH, but under a different interface
        /// GUID. A wrapper typed as one interface cannot be used as the other without a cast that
        /// queries for this GUID.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027072)]
        [return: MarshalAs(UnmanagedType.Interface)]
        stdole.StdPicture get_Logo();
        
        /// <summary>
        /// The let form of the Logo put, with the picture passed by ref.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027072)]
        void let_Logo([In] [Out()] [MarshalAs(UnmanagedType.Interface)] ref stdole.StdPicture p0);
        
        /// <summary>
        /// The set form of the Logo put, distinct from let_Logo above.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027072)]
        void set_Logo([In] [Out()] [MarshalAs(UnmanagedType.Interface)] ref stdole.StdPicture p0);
    }

    /// <summary>
    /// AnsurOutlookBar Interface
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(0x10D0)))]
    [Guid("03D6F9D6-BCFF-11D5-9B30-0050DA3393D8")]
    public interface _XOutlookBar
    {
        
        /// <summary>
        /// The caption and picture go by ref. vTag is marked Optional and crosses as a VARIANT by
        /// ref, so any value that fits in a VARIANT can serve as the tag.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809344)]
        void AddItem([In] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string sCaption, [In] [Out()] [MarshalAs(UnmanagedType.Interface)] ref stdole.StdPicture ipdPic, [In] [Out()] [MarshalAs(UnmanagedType.Struct)] [Optional()] ref object vTag);
    }

    /// <summary>
    /// AnsurProgressSphere Interface
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(0x10D0)))]
    [Guid("17EF4977-647E-11D4-BF79-0050DA3393D8")]
    public interface _XProgressSphere
    {
        
        /// <summary>
        /// PStart, PStop and PPause take no arguments, return nothing and have consecutive DispIds.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809345)]
        void PStart();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809346)]
        void PStop();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809347)]
        void PPause();
    }

    /// <summary>
    /// AnsurSubClasser Interface
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(0x10D0)))]
    [Guid("17EF498D-647E-11D4-BF79-0050DA3393D8")]
    public interface _XSubClasser
    {
        
        /// <summary>
        /// All three ints are by ref, so the component can change them and the caller sees the new
        /// values. The int return value is separate from them.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809346)]
        int CallWndProc([In] [Out()] ref int Msg, [In] [Out()] ref int wParam, [In] [Out()] ref int lParam);

        /// <summary>
        /// A read-write int with no DispId attribute, so its getter and setter are identified only
        /// by vtable position.
        /// </summary>
        int hWnd { get; set; }
        /// <summary>
        /// Indexed by iMessage and returning a bool, with no DispId.
        /// </summary>
        bool get_Messages(int iMessage);
        /// <summary>
        /// The new bool comes last, after the iMessage index, as in set_Value on _XStandardList.
        /// </summary>
        void set_Messages(int iMessage, bool param0);
    }

    /// <summary>
    /// A dual interface: a Caption property split into accessors, one method that takes and returns
    /// a float, and two plain properties.
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(0x10D0)))]
    [Guid("B4FC650A-9084-44F2-AF1B-518933962121")]
    public interface _XHelpText
    {
        
        /// <summary>
        /// Getter paired with set_Caption below by the shared DispId.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027072)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_Caption();
        
        /// <summary>
        /// The caption goes as a by-ref BSTR and may be rewritten in the caller's variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027072)]
        void set_Caption([In] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string p0);
        
        /// <summary>
        /// Takes a float dy by value and returns a float.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809347)]
        float AutoSize([In] float dy);

        /// <summary>
        /// The same BackColor and Border pair as on _XTestWizard, with a getter and a setter for
        /// each.
        /// </summary>
        [DispId(1745027074)] uint BackColor { get; set; }
        [DispId(1745027073)] bool Border { get; set; }
    }
}
