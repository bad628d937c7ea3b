/*
 * Declares a COM interface over an unmanaged object that translates strings and user-interface
 * objects for a given plug-in ID, switches language sets, stores and compares plug-in versions,
 * and adds, removes or returns test setup and template data. Only the signatures and marshaling
 * live here; every member call is carried out by the unmanaged side.
 */
namespace ansurCore
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Because the interface is ComImport, declaration order fixes the vtable layout, so members
    /// must keep their current order or calls reach the wrong slot.
    /// </summary>
    [Guid("20261743-694F-416E-A6F0-29E167F1CB31")]
    [TypeLibType((short) 0x10)]
    [ComImport]
    public interface GTranslate___v5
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
        [TypeLibFunc((short) 0x40), DispId(0x60040006)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetLanguageList();
        [DispId(0x68030004)]
        AnsurLng.CLanguageSet CurrentLanguageSet { [DispId(0x68030004), TypeLibFunc((short) 0x40)] [return: MarshalAs(UnmanagedType.Interface)] get; }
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
