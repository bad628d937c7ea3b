/*
 * Declares a COM interface identified by its GUID, whose members forward through the runtime to an
 * unmanaged implementation, since all of them are InternalCall stubs. The marshaler turns strings
 * into BSTRs, passes control arguments as IDispatch pointers and returns untyped results as
 * VARIANTs, with parameter and return types drawn from AnsurLng and AnsurTypeLib.
 */
namespace ansurCore
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Lacking an InterfaceType attribute, the interface is dual, so the declaration order below
    /// must match the unmanaged vtable slot for slot.
    /// </summary>
    [ComImport, Guid("9DF20750-50D1-4F7A-8639-FFE293A213D6"), TypeLibType((short) 0x10)]
    public interface GTranslate___v2
    {
        /// <summary>
        /// Because every parameter is ref and marked In and Out, changes the unmanaged code makes
        /// to the ID, text or array are copied back into the caller's variables.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020000)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Translate([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sTxt, [In, Out] ref object[] vParams);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020001)]
        void TranslateCtrls([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID, [In, MarshalAs(UnmanagedType.IDispatch)] object objCtrls);
        /// <summary>
        /// The IDispatch argument is input only, while sPlugInID remains a two-way BSTR.
        /// </summary>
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
        /// The VARIANT result is unboxed to a managed object whose runtime type depends on what the
        /// unmanaged side returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020007)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object StorePlugInVersions([In, MarshalAs(UnmanagedType.BStr)] string sPlugInVersions);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020008)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string SendPlugInVersion([In, MarshalAs(UnmanagedType.BStr)] string sPlugInName);
        /// <summary>
        /// The default false for fPrintString is supplied by the C# compiler at the call site.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020009)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ReturnComment([In, MarshalAs(UnmanagedType.BStr)] string sComment, [In] bool fPrintString = false);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000A)]
        int ComparePlugInVersion([In, MarshalAs(UnmanagedType.BStr)] string sPlugInVersion, [In, MarshalAs(UnmanagedType.BStr)] string sTempPlugInVersion);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000B)]
        bool CheckTemplateType();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000C)]
        bool AddPlugInSetupInResult([In, MarshalAs(UnmanagedType.BStr)] string sPlugInID);
        /// <summary>
        /// On return, itsSetup may hold a different interface pointer, while itc is passed in only.
        /// </summary>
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
            // The setter's value is marked In, so it is copied to the unmanaged side and not read
            // back.
            [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6802000F)]
            [param: In]
            set;
        }
    }
}
