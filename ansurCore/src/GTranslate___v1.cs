/*
 * Declares a COM interface under its own GUID, which the runtime uses to find the interface on the
 * unmanaged object, so it is treated as distinct from GTranslate___v0 and GTranslate___v2 despite
 * having the same members. Every member is an InternalCall stub, and strings, dispatch objects and
 * VARIANT results are converted by the marshaler as each call crosses into unmanaged code.
 */
namespace ansurCore
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// With no InterfaceType attribute the interface is dual, so its member order defines the
    /// vtable layout; changing that order breaks calls into the unmanaged object.
    /// </summary>
    [ComImport, TypeLibType((short) 0x10), Guid("6D6AD569-CB5A-11D4-BF7A-0001029EEF77")]
    public interface GTranslate___v1
    {
        /// <summary>
        /// Each ref argument is copied in and back out, so callers must pass assignable variables
        /// and expect the plug-in ID, text or array to be replaced after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020000)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Translate([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sTxt, [In, Out] ref object[] vParams);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020001)]
        void TranslateCtrls([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID, [In, MarshalAs(UnmanagedType.IDispatch)] object objCtrls);
        /// <summary>
        /// objTbs is passed as an IDispatch pointer and flows in only.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020002)]
        void TranslateTabStr([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID, [In, MarshalAs(UnmanagedType.IDispatch)] object objTbs);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020003)]
        void TranslateTBar([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID, [In, MarshalAs(UnmanagedType.IDispatch)] object objTBar);
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x60020005)]
        void SelectLanguageSet([In, MarshalAs(UnmanagedType.BStr)] string sLanguage);
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x60020006)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetLanguageList();
        [DispId(0x68020004)]
        AnsurLng.CLanguageSet CurrentLanguageSet
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68020004), TypeLibFunc((short) 0x40)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        /// <summary>
        /// The object return is a VARIANT converted to whatever managed type its variant type maps
        /// to.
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
        /// <summary>
        /// itsSetup may be swapped for a different interface pointer on return, while itc only
        /// flows in.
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
            // The setter shares the property's dispatch ID and sends its value in only.
            [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6802000F)]
            [param: In]
            set;
        }
    }
}
