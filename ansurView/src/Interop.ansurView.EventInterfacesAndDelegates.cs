/*
 * Declares the managed side of a set of COM event contracts: two integer enums, dispatch-only
 * source interfaces whose members are identified by DispId, and delegate types that repeat the
 * parameter lists of those members. A COM object raises an event through IDispatch::Invoke with a
 * DispId, and an object implementing the matching interface receives the call. Parameters declared
 * by ref with In and Out are copied back to the COM caller once the call returns, so a handler can
 * change them. The Guid and DispId values bind each declaration to its type library entry and must
 * stay identical to it.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ansurView
{
    
    /// <summary>
    /// The members cross the COM boundary as their integer values, so 0 and 1 have to match the
    /// type library's constants; adding a member here adds nothing on the COM side.
    /// </summary>
    [Guid("098A7C5C-D8DE-4D00-B819-A0D0D8B13517")]
    public enum reBorderStyleConstants
    {
        
        reBorderNone = 0,
        
        reBorderSingle = 1,
    }
    
    /// <summary>
    /// As with the border enum, only the integers 0 and 1 are exchanged with COM, so renaming
    /// members is harmless but renumbering them is not.
    /// </summary>
    [Guid("49AA9AEB-5A2B-4BD2-B306-2DBD796B7B38")]
    public enum reAppearanceConstants
    {
        
        reAppearanceFlat = 0,
        
        reAppearance3D = 1,
    }
    
    /// <summary>
    /// With ComImport and InterfaceIsIDispatch, members are reached through IDispatch by DispId
    /// rather than by vtable slot, so reordering the methods changes nothing, but editing a DispId
    /// silently disconnects that event.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    [Guid("EE116246-948A-11D4-BF79-0001029EEF77")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface __XDropDown
    {
        
        /// <summary>
        /// PreserveSig keeps the declared void signature exactly as written instead of letting the
        /// runtime add HRESULT translation.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Change();
        
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DropDown();
        
        /// <summary>
        /// Both arguments travel in and out, so any value a handler writes to KeyCode or Shift is
        /// marshaled back to the control that raised the event.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void KeyDown([In()] [Out()] ref short KeyCode, [In()] [Out()] ref short Shift);
    }
    
    
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    [Guid("AE95A9BB-AD6D-4E80-BAB9-4D683D3E2873")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface __XRichEdit
    {
        
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Change();
        
        /// <summary>
        /// The URL is marshaled as a BSTR in both directions, so a handler that assigns a new
        /// string to sURL hands that string back to the caller.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void HyperlinkClick([In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string sURL, [In()] [Out()] ref short Shift);
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SelChange();
    }
    
    
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    [Guid("73609F2B-8473-4E83-B62A-7100CBDB38D7")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface __XElementSetup
    {
        
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ElementNameChange([In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string sName);
        
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Change();
        
        /// <summary>
        /// Unlike KeyDown, both key arguments are passed by value with In only, so a handler's
        /// changes never reach the caller.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ShortCutKey([In()] short iKeyCode, [In()] short iShiftMask);
    }
    
    
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    [Guid("67EC6665-29D2-412B-981C-82F3255051F7")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface __XLimitView
    {
        
        /// <summary>
        /// The limit arrives as an interface pointer that is passed in only; the handler can call
        /// into the object but cannot replace the reference the caller holds.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void UnitChanged([In()] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ILimit ilmLimit);
        
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void LimitRemoved();
    }
    
    
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    [Guid("8ADA1DFE-A9A3-11D4-BF7A-0001029EEF77")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface __XTestGuideSettings
    {
        
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Change();
    }
    
    
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    [Guid("4DE47225-7ECA-4DFC-B5CD-023D0F0D0973")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface __XItemCollEdit
    {
        
        /// <summary>
        /// As in UnitChanged, the data item is an In-only interface pointer, so the caller's
        /// reference is unchanged after the call.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ItemChange([In()] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IDataItem idiItem);
    }
    
    
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    [Guid("4FAB1A36-55F7-403C-B4BA-09883F36E780")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface __XElementInfo
    {
        
        /// <summary>
        /// Same shape as ElementNameChange on the setup interface: the BSTR name is copied back, so
        /// a handler can alter the name it receives.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void NameChange([In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string sName);
        
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Change();
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ShortCutKey([In()] short iKeyCode, [In()] short iShiftMask);
    }
    
    
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    [Guid("17EF498E-647E-11D4-BF79-0050DA3393D8")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface __XSubClasser
    {
        
        /// <summary>
        /// All four values are 32-bit ints passed by reference, so a handler may rewrite Msg,
        /// wParam or lParam and set Result, and every one of them is copied back after the call.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void WndProc([In()] [Out()] ref int Msg, [In()] [Out()] ref int wParam, [In()] [Out()] ref int lParam, [In()] [Out()] ref int Result);
    }
    
    
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    [Guid("4004ECC8-F75B-4FB5-9431-1F577CCF56BA")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface __XSplitterV
    {
        
        /// <summary>
        /// The position is a single-precision float passed in only; the handler reads it but cannot
        /// return a changed value.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SizeControls([In()] float x);
    }
    
    
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    [Guid("43E4AFF9-54CC-4F6C-94F3-E9C18D96B159")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface __XSplitterH
    {
        
        /// <summary>
        /// Mirrors the vertical splitter's event with the y coordinate instead of x, also in only.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SizeControls([In()] float y);
    }
    
    
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    [Guid("17EF499B-647E-11D4-BF79-0050DA3393D8")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface __XStatusBar
    {
        
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Click();
        
        /// <summary>
        /// iLng is a 16-bit value passed by reference, so a handler's replacement value is returned
        /// to the status bar.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void LngSelect([In()] [Out()] ref short iLng);
    }
    
    /// <summary>
    /// ComVisible(false) keeps these delegate types out of anything exported to COM; they exist for
    /// managed handlers, and each repeats one interface method's parameters so arguments can be
    /// forwarded without conversion.
    /// </summary>
    [ComVisible(false)]
    public delegate void __XTestGuideSettings_ChangeEventHandler();
    
    [ComVisible(false)]
    public delegate void __XDropDown_ChangeEventHandler();
    
    [ComVisible(false)]
    public delegate void __XDropDown_DropDownEventHandler();
    
    /// <summary>
    /// Keeps the by-ref shape of KeyDown, so values a handler changes can be written back into the
    /// ref arguments of the interface call.
    /// </summary>
    [ComVisible(false)]
    public delegate void __XDropDown_KeyDownEventHandler([In()] [Out()] ref short KeyCode, [In()] [Out()] ref short Shift);
    
    [ComVisible(false)]
    public delegate void __XItemCollEdit_ItemChangeEventHandler([In()] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IDataItem idiItem);
    
    [ComVisible(false)]
    public delegate void __XElementInfo_ChangeEventHandler();
    
    [ComVisible(false)]
    public delegate void __XElementInfo_ShortCutKeyEventHandler([In()] short iKeyCode, [In()] short iShiftMask);
    
    [ComVisible(false)]
    public delegate void __XLimitView_UnitChangedEventHandler([In()] [MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ILimit ilmLimit);
    
    [ComVisible(false)]
    public delegate void __XLimitView_LimitRemovedEventHandler();
    
    [ComVisible(false)]
    public delegate void __XStatusBar_ClickEventHandler();
    
    [ComVisible(false)]
    public delegate void __XStatusBar_LngSelectEventHandler([In()] [Out()] ref short iLng);
    
    [ComVisible(false)]
    public delegate void __XSplitterH_SizeControlsEventHandler([In()] float y);
    
    [ComVisible(false)]
    public delegate void __XSplitterV_SizeControlsEventHandler([In()] float x);
    
    [ComVisible(false)]
    public delegate void __XRichEdit_ChangeEventHandler();
    
    [ComVisible(false)]
    public delegate void __XRichEdit_SelChangeEventHandler();
    
    [ComVisible(false)]
    public delegate void __XElementSetup_ChangeEventHandler();
    
    [ComVisible(false)]
    public delegate void __XElementSetup_ShortCutKeyEventHandler([In()] short iKeyCode, [In()] short iShiftMask);
    
    /// <summary>
    /// Matches WndProc exactly, including the four ref ints, so changes to the message or its
    /// result can be passed back through the interface call.
    /// </summary>
    [ComVisible(false)]
    public delegate void __XSubClasser_WndProcEventHandler([In()] [Out()] ref int Msg, [In()] [Out()] ref int wParam, [In()] [Out()] ref int lParam, [In()] [Out()] ref int Result);
    
    /// <summary>
    /// Of the seven parameters only Node is in-only; Data, effect, Button, Shift, State and
    /// Container are all by reference, so a handler may set, for example, effect or Container and
    /// have them passed back.
    /// </summary>
    [ComVisible(false)]
    public delegate void __XDDTreeView_NodeDragOverEventHandler([In()] [Out()] [MarshalAs(UnmanagedType.Interface)] ref MSComctlLib.DataObject Data, [In()] [Out()] ref int effect, [In()] [Out()] ref short Button, [In()] [Out()] ref short Shift, [In()] [Out()] ref short State, [In()] [MarshalAs(UnmanagedType.Interface)] MSComctlLib.Node Node, [In()] [Out()] ref bool Container);
    
    /// <summary>
    /// The selected node is passed in only, while AllowedEffects is by reference and its value
    /// after the handler runs is what returns to the caller.
    /// </summary>
    [ComVisible(false)]
    public delegate void __XDDTreeView_NodeDragStartEventHandler([In()] [MarshalAs(UnmanagedType.Interface)] MSComctlLib.Node nodSel, [In()] [Out()] ref int AllowedEffects);
}
