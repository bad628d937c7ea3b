/*
 * Declares a COM interface that managed code uses to call an unmanaged object. ComImport with the
 * Guid makes the runtime match casts and calls to the interface with that identifier, and every
 * member is an InternalCall stub with no managed body. Strings cross as BSTRs, some arguments as
 * IDispatch pointers, and untyped results as VARIANTs, using types from AnsurLng and AnsurTypeLib.
 */
namespace ansurCore
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// No InterfaceType attribute is given, so the runtime treats the interface as dual and the
    /// member order here fixes the vtable slots; inserting, removing or reordering members would
    /// route calls to the wrong slot.
    /// </summary>
    [ComImport, TypeLibType((short) 0x10), Guid("A7827F9A-871B-11D4-BF79-0001029EEF77")]
    public interface GTranslate___v0
    {
        /// <summary>
        /// All three arguments are marshaled in both directions, with the array as a SAFEARRAY of
        /// VARIANTs, so the unmanaged side may replace any of the caller's variables.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020000)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Translate([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sTxt, [In, Out] ref object[] vParams);
        /// <summary>
        /// objCtrls goes in as an IDispatch pointer only, while the plug-in ID is still passed by
        /// reference and can come back changed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020001)]
        void TranslateCtrls([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID, [In, MarshalAs(UnmanagedType.IDispatch)] object objCtrls);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020002)]
        void TranslateTabStr([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID, [In, MarshalAs(UnmanagedType.IDispatch)] object objTbs);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020003)]
        void TranslateTBar([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID, [In, MarshalAs(UnmanagedType.IDispatch)] object objTBar);
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x60020005)]
        void SelectLanguageSet([In, MarshalAs(UnmanagedType.BStr)] string sLanguage);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020006), TypeLibFunc((short) 0x40)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetLanguageList();
        [DispId(0x68020004)]
        AnsurLng.CLanguageSet CurrentLanguageSet
        {
            [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x68020004)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        /// <summary>
        /// UnmanagedType.Struct means the result arrives as a VARIANT and is unboxed to the
        /// matching managed type, so callers must cast or check it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020007)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object StorePlugInVersions([In, MarshalAs(UnmanagedType.BStr)] string sPlugInVersions);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020008)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string SendPlugInVersion([In, MarshalAs(UnmanagedType.BStr)] string sPlugInName);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020009)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ReturnComment([In, MarshalAs(UnmanagedType.BStr)] string sComment, [In] bool fPrintString = false);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000A)]
        int ComparePlugInVersion([In, MarshalAs(UnmanagedType.BStr)] string sPlugInVersion, [In, MarshalAs(UnmanagedType.BStr)] string sTempPlugInVersion);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000B)]
        bool CheckTemplateType();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000C)]
        bool AddPlugInSetupInResult([In, MarshalAs(UnmanagedType.BStr)] string sPlugInID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000D)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object RemovePlugInSetup([In, Out, MarshalAs(UnmanagedType.Interface)] ref AnsurTypeLib.ITestSetup itsSetup, [In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestContainer itc);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000E)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AnsurTypeLib.ITestContainer ReturnTheTemplateData();
        [DispId(0x6802000F)]
        bool ProSimPlugInView
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6802000F)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6802000F)]
            [param: In]
            set;
        }
    }
}
