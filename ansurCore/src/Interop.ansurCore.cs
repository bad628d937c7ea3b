/*
 * Declares managed wrappers that let .NET code create and call COM objects. Each ComImport class
 * stands for a COM coclass whose CLSID is its Guid. Each extern member has no managed body, so the
 * runtime forwards the call to the COM object. Strings cross as BSTRs, object parameters as
 * VARIANTs and interface parameters as COM pointers. CStandardClass holds named limits,
 * CStandardCollClass is a keyed collection of such standards, and CTestContainerClass is a test
 * element that holds and enumerates child elements; each reads from and writes to AnsurTypeLib XML
 * element interfaces through Load and Save.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Security;

namespace ansurCore
{
    /// <summary>
    /// The class is ComImport and marked creatable, so new CStandardClass() asks COM to create the
    /// object registered under this Guid. ClassInterface None means no extra class interface is
    /// built, so calls resolve through the interfaces listed after the colon.
    /// </summary>
    [ComImport, Guid("BE9EF4B8-AC5D-11D3-9A8E-0050DA3393D8"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class CStandardClass : _CStandard, CStandard, AnsurTypeLib.IStandard
    {
        /// <summary>
        /// Sends a limit plus two position arguments, both 0 when left out, to the COM object,
        /// which decides how they place the limit. The DispId fixes the dispatch slot, and
        /// CStandard___v0 repeats the same number, so the two must change together.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809348)]
        public virtual extern void AddLimit2([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ILimit ilmLimit, [In] int iBefore = 0, [In] int iAfter = 0);

        /// <summary>
        /// The key is passed in only, not by ref, so unlike TestLimits the caller's string variable
        /// is never written back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809349)]
        public virtual extern void MoveLimit([In, MarshalAs(UnmanagedType.BStr)] string sKey, [In] int iBefore = 0, [In] int iAfter = 0);

        /// <summary>
        /// A property read exposed as a method. No setter is declared beside it, so among these
        /// members a name reaches the object through Initialize or Load.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_AlphaName();

        [MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_CompleteName();

        /// <summary>
        /// Returns one of the EStandardType values; Initialize uses estGeneric when its caller
        /// omits the type.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [return: ComAliasName("AnsurTypeLib.EStandardType")]
        public virtual extern AnsurTypeLib.EStandardType get_StandardType();

        /// <summary>
        /// Returns the limits as an ILimitColl COM interface rather than a managed list, so they
        /// are read through that interface's members.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.ILimitColl get_Limits();

        /// <summary>
        /// Both names go by ref as in/out BSTRs, so the caller must pass assignable string
        /// variables and the COM side may write new values back into them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Initialize([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sAlphaName, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sCompleteName, [In, ComAliasName("AnsurTypeLib.EStandardType")] AnsurTypeLib.EStandardType estType = AnsurTypeLib.EStandardType.estGeneric);

        /// <summary>
        /// The copy comes back typed as IStandard, not as CStandardClass, so callers use the
        /// interface members or cast.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IStandard Clone();

        /// <summary>
        /// Takes the source element and a progress interface for reporting. Save goes the other
        /// way: it is given the owning document and returns the element it builds.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Load([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlElement ixeIn, [In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IProgress iprLog);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IXmlElement Save([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlDocument ixdOwner);

        /// <summary>
        /// Takes only the limit, without the two position arguments that AddLimit2 accepts.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AddLimit([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ILimit ilmNewLimit);

        /// <summary>
        /// Sends a key, a float value and an optional preset, and returns an EResultStatus. sKey is
        /// in/out, so the caller's key variable may be replaced. vPresetValue may be omitted and
        /// travels as a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: ComAliasName("AnsurTypeLib.EResultStatus")]
        public virtual extern AnsurTypeLib.EResultStatus TestLimits([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sKey, [In] float rValue, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vPresetValue);
    }

    /// <summary>
    /// Creatable the same way as CStandardClass; it also answers through both IStandardColl and
    /// IStandardColl2.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("BE9EF4B4-AC5D-11D3-9A8E-0050DA3393D8"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class CStandardCollClass : _CStandardColl, CStandardColl, AnsurTypeLib.IStandardColl, AnsurTypeLib.IStandardColl2
    {
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        public virtual extern int get_Count();

        /// <summary>
        /// Looks up one standard by an index or by a pair of names, all optional. The names are
        /// in/out BSTRs, so the COM side may write matched names back into the caller's variables.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IStandard get_item([In, Optional] int iIndex, [In, Out, Optional, MarshalAs(UnmanagedType.BStr)] ref string sAlphaName, [In, Out, Optional, MarshalAs(UnmanagedType.BStr)] ref string sCompleteName);

        /// <summary>
        /// The copy is returned as IStandardColl, not as the class type.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IStandardColl Clone();

        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Load([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlElement ixeIn, [In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IProgress iprLog);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IXmlElement Save([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlDocument ixdOwner);

        /// <summary>
        /// Add takes the standard object, while Remove identifies its target by the name pair.
        /// Remove passes both names by ref, so it needs assignable variables.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Add([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IStandard istAdd);

        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Clear();

        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Remove([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sAlphaName, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sCompleteName);

        /// <summary>
        /// Sends a selection collection and returns the result as an IStandardColl. PrintReport and
        /// FindFailedStandards take a selection collection in the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IStandardColl Select([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IStandardColl ildSel);

        /// <summary>
        /// This overload takes the owning test element, whereas CTestContainerClass declares a
        /// parameterless UpdateReferences.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void UpdateReferences([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestElement iteOwner);

        /// <summary>
        /// vKeyTranslationTable is marshalled as a VARIANT, so any object the COM side accepts can
        /// be passed here, including arrays, which cross as SAFEARRAYs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void PrintReport([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IAnsurReport iarReport, [In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IStandardColl iscSelection, [In, MarshalAs(UnmanagedType.Struct)] object vKeyTranslationTable);

        /// <summary>
        /// The custom marshaler wraps the IEnumVARIANT returned by COM in a managed IEnumerator. A
        /// foreach over the collection therefore yields plain objects that must be cast to
        /// IStandard.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(64)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();

        /// <summary>
        /// Sends a measurement and a selection and returns the standards it reports as an
        /// IStandardColl.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IStandardColl FindFailedStandards([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IMeasurement ime, [In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IStandardColl iscSel);
    }

    /// <summary>
    /// A hidden interface whose two members carry the same DispIds and signatures as AddLimit2 and
    /// MoveLimit on CStandardClass; if either side changes, the other must change with it.
    /// </summary>
    [ComImport, Guid("A7827FA5-871B-11D4-BF79-0001029EEF77"), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface CStandard___v0
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809348)]
        void AddLimit2([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ILimit ilmLimit, [In] int iBefore = 0, [In] int iAfter = 0);

        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809349)]
        void MoveLimit([In, MarshalAs(UnmanagedType.BStr)] string sKey, [In] int iBefore = 0, [In] int iAfter = 0);
    }

    /// <summary>
    /// Also implements IEnumerable, so foreach works directly on an instance through the public
    /// GetEnumerator.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("D7CCA774-B795-11D3-BF79-0050DA3393D8")]
    public class CTestContainerClass : _CTestContainer, CTestContainer, AnsurTypeLib.ITestElement, AnsurTypeLib.ITestContainer, System.Collections.IEnumerable
    {
        /// <summary>
        /// Inserts iteChild relative to iteRelative, which may be omitted, with the relation
        /// defaulting to tltAfterChild. This overload types the relation with the __MIDL enum,
        /// while the later Add uses EElementChildRelation with a member of the same name as its
        /// default.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809366)]
        public virtual extern void Add([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestElement iteChild, [In, Optional, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestElement iteRelative, [In] AnsurTypeLib.__MIDL___MIDL_itf_Ansur_TypeLib_0148_0001 ecrRelation = AnsurTypeLib.__MIDL___MIDL_itf_Ansur_TypeLib_0148_0001.tltAfterChild);

        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809367)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.ITestElement FindElement([In] int iElementID);

        /// <summary>
        /// DispId -4 is the standard COM id for a new enumerator, which lets late-bound clients
        /// enumerate the container. The marshaler turns the returned IEnumVARIANT into the
        /// IEnumerator that IEnumerable requires.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-4), TypeLibFunc(64)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();

        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809368)]
        public virtual extern void Remove([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestElement iteRemove);

        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809369)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.ITestElement Clone();

        /// <summary>
        /// Takes an integer id and returns the created element as ITestElement.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809370)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.ITestElement Create([In] int iId);

        /// <summary>
        /// The plug-in id goes by ref as an in/out BSTR, so it needs an assignable variable. The
        /// explicit ITestElement.Initialize below has the same parameter shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809371)]
        public virtual extern void Initialize([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPId, [In] int lTId, [In] int lID);

        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809372)]
        public virtual extern void Load([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlElement ixeIn, [In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IProgress iprLog);

        /// <summary>
        /// lSaveMode is passed through as a raw int; which values it accepts is decided on the COM
        /// side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809373)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.IXmlElement Save([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlDocument ixdOwner, [In] int lSaveMode);

        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809374)]
        public virtual extern void Terminate();

        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809375)]
        public virtual extern void PrintReport([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IAnsurReport iarReport, [In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestSetup itsSetup);

        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809376)]
        public virtual extern void UpdateReferences();

        /// <summary>
        /// Members written as AnsurTypeLib.ITestElement.X or AnsurTypeLib.ITestContainer.X are
        /// explicit interface implementations. They can be reached only through a reference of that
        /// interface type, not through CTestContainerClass itself.
        /// </summary>
        extern string AnsurTypeLib.ITestElement.PlugInID
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }

        extern int AnsurTypeLib.ITestElement.TestID
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// ID and Parent are the only properties in this group with setters; the others can only be
        /// read.
        /// </summary>
        extern int AnsurTypeLib.ITestElement.ID
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }

        /// <summary>
        /// Parent can be assigned directly. QuerySetParent separately takes a candidate parent and
        /// returns the COM object's bool answer.
        /// </summary>
        extern AnsurTypeLib.ITestElement AnsurTypeLib.ITestElement.Parent
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In, MarshalAs(UnmanagedType.Interface)]
            set;
        }

        extern AnsurTypeLib.IElementInfo AnsurTypeLib.ITestElement.Info
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        extern AnsurTypeLib.IElementFilter AnsurTypeLib.ITestElement.Filter
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        extern AnsurTypeLib.IResultData AnsurTypeLib.ITestElement.Result
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        extern AnsurTypeLib.ILimitData AnsurTypeLib.ITestElement.Limits
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        extern AnsurTypeLib.IConfigData AnsurTypeLib.ITestElement.Configuration
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void AnsurTypeLib.ITestElement.Initialize([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sPlugInID, [In] int lTestID, [In] int lID);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        extern AnsurTypeLib.ITestElement AnsurTypeLib.ITestElement.Clone();

        /// <summary>
        /// Public rather than explicit, so Perform can be called on the class type with a setup
        /// interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Perform([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestSetup itsSetup);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void AnsurTypeLib.ITestElement.Load([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlElement ixeIn, [In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IProgress iprLog);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        extern AnsurTypeLib.IXmlElement AnsurTypeLib.ITestElement.Save([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlDocument ixdOwner, [In] int lSaveMode);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void AnsurTypeLib.ITestElement.PrintReport([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IAnsurReport iarReport, [In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestSetup itsSetup);

        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool QuerySetParent([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestElement iteParent);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void AnsurTypeLib.ITestElement.Terminate();

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void AnsurTypeLib.ITestElement.UpdateReferences();

        /// <summary>
        /// The result is unmarshalled from a VARIANT, so its runtime type depends on what the COM
        /// side stores; callers must check or cast it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetMeasurementList();

        /// <summary>
        /// Count is reachable only through ITestContainer. get_item below takes an index whose base
        /// is set by the COM side.
        /// </summary>
        extern int AnsurTypeLib.ITestContainer.Count
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        [MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AnsurTypeLib.ITestElement get_item([In] int lIdx);

        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Add([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestElement iteChild, [In, Optional, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestElement iteRelative, [In, ComAliasName("AnsurTypeLib.EElementChildRelation")] AnsurTypeLib.EElementChildRelation ecrRelation = AnsurTypeLib.EElementChildRelation.tltAfterChild);

        /// <summary>
        /// This explicit FindElement sits beside the public one, which has its own DispId; both
        /// take an integer element id.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        extern AnsurTypeLib.ITestElement AnsurTypeLib.ITestContainer.FindElement([In] int lElementID);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void AnsurTypeLib.ITestContainer.Remove([In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.ITestElement iteRemove);

        /// <summary>
        /// This explicit enumerator sits beside the public one. A foreach over a
        /// CTestContainerClass reference binds to the public GetEnumerator by pattern.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(64)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        extern System.Collections.IEnumerator AnsurTypeLib.ITestContainer.GetEnumerator();
    }
}
