/*
 * Declares a COM interface through which managed code calls an unmanaged object whose members take
 * plug-in IDs, text with parameter arrays, dispatch-only control objects, language names, version
 * strings and test setups or containers. The interface holds no logic: each call is forwarded
 * through COM, strings cross as BSTRs, and the GUID must match the one the unmanaged object
 * reports or the cast to this interface fails.
 */
namespace ansurCore
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// With ComImport, members map to vtable slots in declaration order, so adding, removing or
    /// reordering members, property accessors included, shifts later slots and sends calls to the
    /// wrong method.
    /// </summary>
    [Guid("0D6ED9C5-D4AD-4B4F-91C8-875167E080D0")]
    [TypeLibType((short) 0x10)]
    [ComImport]
    public interface GTranslate___v3
    {
        [DispId(0x60040000)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Translate([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sTxt, [In, Out] ref object[] vParams);
        [DispId(0x60040001)]
        void TranslateCtrls([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID, [In, MarshalAs(UnmanagedType.IDispatch)] object objCtrls);
        [DispId(0x60040002)]
        void TranslateTabStr([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID, [In, MarshalAs(UnmanagedType.IDispatch)] object objTbs);
        [DispId(0x60040003)]
        void
        TranslateTBar([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID, [In, MarshalAs(UnmanagedType.IDispatch)] object objTBar);
        [DispId(0x60040005), TypeLibFunc((short) 0x40)]
        void SelectLanguageSet([In, MarshalAs(UnmanagedType.BStr)] string sLanguage);
        [DispId(0x60040006), TypeLibFunc((short) 0x40)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetLanguageList();
        [DispId(0x68030004)]
        AnsurLng.CLanguageSet CurrentLanguageSet { [TypeLibFunc((short) 0x40), DispId(0x68030004)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(0x60040007)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object StorePlugInVersions([In, MarshalAs(UnmanagedType.BStr)] string sPlugInVersions);
        [DispId(0x60040008)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string SendPlugInVersion([In, MarshalAs(UnmanagedType.BStr)] string sPlugInName);
        [DispId(0x60040009)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ReturnComment([In, MarshalAs(UnmanagedType.BStr)] string sComment, [In] bool fPrintString = false);
        [DispId(0x6004000A)]
        int ComparePlugInVersion([In, MarshalAs(UnmanagedType.BStr)] string sPlugInVersion, [In, MarshalAs(UnmanagedType.BStr)] string sTempPlugInVersion);
        [DispId(0x6004000B)]
        bool CheckTemplateType();
        [DispId(0x6004000C)]
        bool AddPlugInSetupInResult([In, MarshalAs(UnmanagedType.BStr)] string sPlugInID);
        [DispId(0x6004000D)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object RemovePlugInSetup([In, Out, MarshalAs(UnmanagedType.Interface)] ref AnsurTypeLib.ITestSetup itsSetup, [In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestContainer itc);
        [DispId(0x6004000E)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AnsurTypeLib.ITestContainer ReturnTheTemplateData();
        [DispId(0x6803000F)]
        bool ProSimPlugInView { [DispId(0x6803000F)] get; [param: In] [DispId(0x6803000F)] set; }
    }
}
