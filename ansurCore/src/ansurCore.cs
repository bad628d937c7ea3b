/*
 * Declares managed proxies for three COM coclasses and one hidden COM interface, so .NET code can
 * create and call objects implemented in unmanaged code. No member has a managed body. Every
 * method and accessor is extern with MethodImplOptions.InternalCall, so the runtime forwards each
 * call to the wrapped COM object and converts arguments as the MarshalAs attributes direct.
 * Several operations are declared twice, once as a public virtual member and once as an explicit
 * AnsurTypeLib interface member, and the compile-time type of the reference decides which one a
 * call binds to. Object references cross as COM interface pointers and strings cross as BSTRs.
 */
namespace ansurCore
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with a Guid makes new CTestElementClass() ask COM to create the object registered
    /// under that CLSID and wrap it in a runtime callable wrapper. TypeLibType(2) is
    /// TypeLibTypeFlags.FCanCreate. ClassInterfaceType.None means no class interface is generated,
    /// so callers reach the object only through the listed interfaces.
    /// </summary>
    [ComImport, Guid("BE9EF4AA-AC5D-11D3-9A8E-0050DA3393D8"), TypeLibType(2), ClassInterface(ClassInterfaceType.None)]
    public class CTestElementClass : _CTestElement, ansurCore.CTestElement, AnsurTypeLib.ITestElement
    {
        /// <summary>
        /// The DispId values on these public members are the identifiers used when the object is
        /// called late-bound through IDispatch, so changing one makes such calls reach a different
        /// member or none. The result arrives as an AnsurTypeLib.ITestElement wrapper, not as a
        /// CTestElementClass.
        /// </summary>
        [DispId(0x60030012), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.ITestElement Clone();
        [System.Runtime.InteropServices.DispId(0x60030013), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.ITestElement Create([In] int lID);
        /// <summary>
        /// sPId is passed by reference as a BSTR in both directions, so after the call the caller's
        /// variable holds whatever string the COM side wrote back, which need not equal the one
        /// passed in; lTId and lID go in only.
        /// </summary>
        [System.Runtime.InteropServices.DispId(0x60030014), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Initialize([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPId, [In] int lTId, [In] int lID);
        /// <summary>
        /// A caller holding the object as AnsurTypeLib.ITestElement binds to the explicit Load
        /// further down instead of this one, even though both have the same signature.
        /// </summary>
        [System.Runtime.InteropServices.DispId(0x60030015), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Load([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlElement ixeIn, [In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IProgress iprLog);
        /// <summary>
        /// lSaveMode is a plain int handed straight to the COM side with no managed range check,
        /// and the result comes back as an IXmlElement interface pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispId(0x60030016), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IXmlElement Save([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlDocument ixdOwner, [In] int lSaveMode);
        [System.Runtime.InteropServices.DispId(0x60030017), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Terminate();
        [System.Runtime.InteropServices.DispId(0x60030018), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void PrintReport([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IAnsurReport iarReport, [In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestSetup itsSetup);

        /// <summary>
        /// These ITestElement properties are implemented explicitly, so they are visible only
        /// through a reference typed as AnsurTypeLib.ITestElement. PlugInID's BStr return is
        /// converted to a managed string on each read.
        /// </summary>
        extern string AnsurTypeLib.ITestElement.PlugInID { [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.BStr)] get; }
        extern int AnsurTypeLib.ITestElement.TestID { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// ID and Parent are the only explicit ITestElement properties here with a setter, so they
        /// are the only values a caller can assign through that interface.
        /// </summary>
        extern int AnsurTypeLib.ITestElement.ID { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        /// <summary>
        /// A null assigned to Parent crosses as a null interface pointer; the managed side does no
        /// check of its own.
        /// </summary>
        extern AnsurTypeLib.ITestElement AnsurTypeLib.ITestElement.Parent { [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        extern AnsurTypeLib.IElementInfo AnsurTypeLib.ITestElement.Info { [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; }
        extern AnsurTypeLib.IElementFilter AnsurTypeLib.ITestElement.Filter { [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; }
        extern AnsurTypeLib.IResultData AnsurTypeLib.ITestElement.Result { [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; }
        extern AnsurTypeLib.ILimitData AnsurTypeLib.ITestElement.Limits { [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; }
        extern AnsurTypeLib.IConfigData AnsurTypeLib.ITestElement.Configuration { [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// A class-typed call to Initialize binds to the public member above, and an
        /// ITestElement-typed call binds to this one. Marshaling changes must be made in both
        /// places, or the two paths will pass sPlugInID differently.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void AnsurTypeLib.ITestElement.Initialize([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID, [In] int lTestID, [In] int lID);
        [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        extern AnsurTypeLib.ITestElement AnsurTypeLib.ITestElement.Clone();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Perform([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestSetup itsSetup);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void AnsurTypeLib.ITestElement.Load([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlElement ixeIn, [In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IProgress iprLog);
        [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        extern AnsurTypeLib.IXmlElement AnsurTypeLib.ITestElement.Save([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlDocument ixdOwner, [In] int lSaveMode);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void AnsurTypeLib.ITestElement.PrintReport([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IAnsurReport iarReport, [In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestSetup itsSetup);
        /// <summary>
        /// The bool result uses the default COM marshaling for bool, a VARIANT_BOOL, so the caller
        /// sees a managed true or false.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool QuerySetParent([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestElement iteParent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void AnsurTypeLib.ITestElement.Terminate();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void UpdateReferences();
        /// <summary>
        /// MarshalAs Struct on an object return means a VARIANT, so the caller receives whatever
        /// managed type that VARIANT converts to, such as an array or a boxed value, and must test
        /// the type before casting.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetMeasurementList();
        /// <summary>
        /// Result, Limits and Configuration have a public getter and setter here, while their
        /// explicit ITestElement versions above can only read. Assigning any of them therefore
        /// needs a reference of the class type, not the interface.
        /// </summary>
        public virtual extern AnsurTypeLib.IResultData Result { [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        public virtual extern AnsurTypeLib.ILimitData Limits { [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        public virtual extern AnsurTypeLib.IConfigData Configuration { [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.Interface)] set; }
    }

    /// <summary>
    /// The settings properties are declared only as get_/set_ method pairs marked SpecialName
    /// rather than as C# properties, so callers invoke the methods by name. EnableButton passes an
    /// int, while AllowResize, ShowMaximized and AlwaysOnTop pass bool, which marshals as
    /// VARIANT_BOOL by default.
    /// </summary>
    [ComImport, TypeLibType(2), Guid("8ADA1C18-A9A3-11D4-BF7A-0001029EEF77"), ClassInterface(ClassInterfaceType.None)]
    public class CTestGuideSettingsClass : _CTestGuideSettings, ansurCore.CTestGuideSettings, AnsurTypeLib.ITestGuideSettings
    {
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int get_EnableButton();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_EnableButton([In] int __MIDL_0264);
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool get_AllowResize();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_AllowResize([In] bool __MIDL_0265);
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool get_ShowMaximized();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_ShowMaximized([In] bool __MIDL_0266);
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool get_AlwaysOnTop();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_AlwaysOnTop([In] bool __MIDL_0267);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Load([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlElement ixeIn, [In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IProgress iprLog);
        /// <summary>
        /// Unlike CTestElementClass.Save, this Save takes only the owning document and no save-mode
        /// argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IXmlElement Save([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlDocument ixdOwner);
        /// <summary>
        /// The result is typed as the ITestGuideSettings interface, so a caller that needs the
        /// get_/set_ methods declared here must cast it back to a type that exposes them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.ITestGuideSettings Clone();
    }

    /// <summary>
    /// One COM object implements both ITestSetup and IConfigData, so the same instance can be
    /// passed wherever either interface is expected, for example as the itsSetup argument to
    /// CTestElementClass.Perform.
    /// </summary>
    [ComImport, TypeLibType(2), ClassInterface(ClassInterfaceType.None), Guid("BE9EF4C4-AC5D-11D3-9A8E-0050DA3393D8")]
    public class CTestSetupClass : _CTestSetup, ansurCore.CTestSetup, AnsurTypeLib.ITestSetup, AnsurTypeLib.IConfigData
    {
        /// <summary>
        /// StoreDUTData, like GetDUTData below, passes sPlugInID by reference as a two-way BSTR, so
        /// the call can change the caller's string. RemoveDUTData takes its identifier in only.
        /// </summary>
        [DispId(0x6003000A), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void StoreDUTData([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IConfigData icdDutData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID);
        [DispId(0x60030046), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RemoveDUTData([In, MarshalAs(UnmanagedType.BStr)] string sPlugInID);
        [DispId(0x60030061), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void StoreTheFileType([In] int lFileType);
        [DispId(0x60030062), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int PlugInsDUTCount();
        [DispId(0x60030063), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void StoreTheTemplateRecord([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestContainer itcTestContainer);
        [DispId(0x6003007E), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void UpdateTestStatusColl([In] int lID);
        [DispId(0x6003007F), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RemoveItem([In] int lID);
        /// <summary>
        /// Action is exposed twice: as the public get_Action and set_Action methods and as the
        /// explicit ITestSetup.Action property below. ComAliasName only records the type library's
        /// name for the enum and does not change how the value marshals.
        /// </summary>
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)][return: ComAliasName("AnsurTypeLib.ETestAction")]
        public virtual extern AnsurTypeLib.ETestAction get_Action();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_Action([In, ComAliasName("AnsurTypeLib.ETestAction")] AnsurTypeLib.ETestAction __MIDL_0321);
        /// <summary>
        /// This explicit property is what an ITestSetup reference reaches, and it is the only way
        /// to use Action with property syntax.
        /// </summary>
        extern AnsurTypeLib.ETestAction AnsurTypeLib.ITestSetup.Action { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// These collection getters have no setters, so the collection objects themselves cannot be
        /// replaced through this class.
        /// </summary>
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IItemCollection get_DUTInfo();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IItemCollection get_DocLinks();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IMTIDataColl get_TestInstruments();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IActivities get_SelectedActivities();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IStandardColl get_SelectedStandards();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.ITestStatus get_Status();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool IsApplicable([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestElement iteCurrent);
        [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IConfigData GetDUTData([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Register([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestElement iteCurrent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Reset();
        /// <summary>
        /// HasDialog follows the same pattern as Action: a public get_HasDialog method plus a
        /// read-only explicit IConfigData.HasDialog property.
        /// </summary>
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool get_HasDialog();
        extern bool AnsurTypeLib.IConfigData.HasDialog { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// The result is typed as IConfigData, so a caller gets only that interface back and must
        /// cast to reach the ITestSetup members.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IConfigData Clone();
        [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IDialog CreateDialog();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Load([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlElement ixeIn, [In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IProgress iprLog);
        [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IXmlElement Save([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlDocument ixdOwner);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void PrintReport([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IAnsurReport imrReport);
        /// <summary>
        /// WindowData is typed as the class CWindowData but marshaled as an interface pointer, so
        /// the caller gets a runtime wrapper, or null if the COM side returns no pointer.
        /// </summary>
        public virtual extern CWindowData WindowData { [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; }
    }

    /// <summary>
    /// TypeLibType(0x10) is TypeLibTypeFlags.FHidden. With no InterfaceType attribute, the
    /// interface defaults to dual. In a ComImport interface the order of declared members defines
    /// the vtable slots, so members must not be reordered, inserted or removed unless the COM
    /// definition changes in the same way.
    /// </summary>
    [ComImport, TypeLibType(0x10), Guid("A7827FA7-871B-11D4-BF79-0001029EEF77")]
    public interface CTestSetup___v0
    {
        /// <summary>
        /// The DispIds of StoreDUTData, RemoveDUTData, StoreTheFileType, PlugInsDUTCount,
        /// StoreTheTemplateRecord, UpdateTestStatusColl and RemoveItem here match those on
        /// CTestSetupClass, so the two declarations agree on the identifiers used for late-bound
        /// calls.
        /// </summary>
        [DispId(0x6003000A), MethodImpl(MethodImplOptions.InternalCall)]
        void StoreDUTData([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IConfigData icdDutData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID);
        /// <summary>
        /// ServiceEventsDefinition and ReadOnly, with their setters, appear only on this interface.
        /// WindowData is read-only here and on CTestSetupClass. Each repeats its DispId on the
        /// property and on every accessor.
        /// </summary>
        [System.Runtime.InteropServices.DispId(0x68030015)]
        AnsurTypeLib.IActivities ServiceEventsDefinition { [MethodImpl(MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(0x68030015)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(0x68030015)] [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        [System.Runtime.InteropServices.DispId(0x68030020)]
        bool ReadOnly { [MethodImpl(MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(0x68030020)] get; [MethodImpl(MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(0x68030020)] [param: In] set; }
        [System.Runtime.InteropServices.DispId(0x6803002B)]
        CWindowData WindowData { [MethodImpl(MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(0x6803002B)][return: MarshalAs(UnmanagedType.Interface)] get; }
        [MethodImpl(MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(0x60030046)]
        void RemoveDUTData([In, MarshalAs(UnmanagedType.BStr)] string sPlugInID);
        [MethodImpl(MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(0x60030061)]
        void StoreTheFileType([In] int lFileType);
        /// <summary>
        /// Because PreserveSig is not set, a failing HRESULT from the COM side is thrown as an
        /// exception, so the int result is only ever a successful count.
        /// </summary>
        [System.Runtime.InteropServices.DispId(0x60030062), MethodImpl(MethodImplOptions.InternalCall)]
        int PlugInsDUTCount();
        [DispId(0x60030063), MethodImpl(MethodImplOptions.InternalCall)]
        void StoreTheTemplateRecord([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestContainer itcTestContainer);
        [System.Runtime.InteropServices.DispId(0x6003007E), MethodImpl(MethodImplOptions.InternalCall)]
        void UpdateTestStatusColl([In] int lID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003007F)]
        void RemoveItem([In] int lID);
    }
}
