/*
 * Exposes a native COM limit object to managed code, and every method here is an extern
 * InternalCall that the runtime forwards to the object created from the class GUID, so all state,
 * validation and arithmetic live on the native side. The class holds no managed fields. Most
 * accessors come in get_/set_ pairs, and many take an ELimitValueType that picks the high or low
 * bound and falls back to HiLmtType when omitted. Strings cross as BSTRs and objects as COM
 * interface pointers.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ansurCore
{
    /// <summary>
    /// ComImport with this GUID makes a plain new create the native COM object. ClassInterfaceType
    /// 0 is None, so no extra class interface is exposed, and TypeLibType flag 2 is FCanCreate.
    /// </summary>
    [ClassInterface((short) 0), ComImport, TypeLibType((short) 2), Guid("BE9EF4C0-AC5D-11D3-9A8E-0050DA3393D8")]
    public class CLimitClass : _CLimit, CLimit, AnsurTypeLib.ILimit, AnsurTypeLib.ILimit2, AnsurTypeLib.ILimit3
    {
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string get_Key();
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string get_Unit();
        /// <summary>
        /// The unit goes by ref with In and Out, so the BSTR is copied back after the call and the
        /// caller's variable may be replaced by whatever the native side leaves in it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_Unit([MarshalAs(UnmanagedType.BStr), In, Out] ref string __MIDL_0188);
        [return: ComAliasName("AnsurTypeLib.ELimitType")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern AnsurTypeLib.ELimitType get_LimitType();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_LimitType([In, ComAliasName("AnsurTypeLib.ELimitType")] AnsurTypeLib.ELimitType __MIDL_0189);
        /// <summary>
        /// If the argument is omitted, the high bound is read; pass another ELimitValueType member
        /// to read a different bound.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern float get_value([In, ComAliasName("AnsurTypeLib.ELimitValueType")] AnsurTypeLib.ELimitValueType elvHiLo = AnsurTypeLib.ELimitValueType.HiLmtType);
        /// <summary>
        /// The bound selector comes first and the new value second; Optional with
        /// DefaultParameterValue records HiLmtType in metadata as the default bound.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_value([Optional, ComAliasName("AnsurTypeLib.ELimitValueType"), In, DefaultParameterValue(AnsurTypeLib.ELimitValueType.HiLmtType)] AnsurTypeLib.ELimitValueType elvHiLo, [In] float __MIDL_0190);
        /// <summary>
        /// Defined is queried per bound, so each bound is checked on its own; the query defaults to
        /// the high bound.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool get_Defined([In, ComAliasName("AnsurTypeLib.ELimitValueType")] AnsurTypeLib.ELimitValueType evtHiLo = AnsurTypeLib.ELimitValueType.HiLmtType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_Defined([Optional, ComAliasName("AnsurTypeLib.ELimitValueType"), In, DefaultParameterValue(AnsurTypeLib.ELimitValueType.HiLmtType)] AnsurTypeLib.ELimitValueType evtHiLo, [In] bool __MIDL_0191);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern float get_Argument([In, ComAliasName("AnsurTypeLib.ELimitValueType")] AnsurTypeLib.ELimitValueType evtHiLo = AnsurTypeLib.ELimitValueType.HiLmtType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_Argument([Optional, ComAliasName("AnsurTypeLib.ELimitValueType"), DefaultParameterValue(AnsurTypeLib.ELimitValueType.HiLmtType), In] AnsurTypeLib.ELimitValueType evtHiLo, [In] float __MIDL_0192);
        /// <summary>
        /// As with the other ref BSTR setters, the operand string may come back changed in the
        /// caller's variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_Operand([Optional, ComAliasName("AnsurTypeLib.ELimitValueType"), DefaultParameterValue(AnsurTypeLib.ELimitValueType.HiLmtType), In] AnsurTypeLib.ELimitValueType evtHiLo, [MarshalAs(UnmanagedType.BStr), In, Out] ref string __MIDL_0193);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string get_Operand([In, ComAliasName("AnsurTypeLib.ELimitValueType")] AnsurTypeLib.ELimitValueType evtHiLo = AnsurTypeLib.ELimitValueType.HiLmtType);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern AnsurTypeLib.ILimitReference get_Reference();
        /// <summary>
        /// Only the key is required; unit and both bound values are optional ref BSTRs. Bounds
        /// arrive here as text while get_value returns floats, so any conversion from text is done
        /// natively.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Initialize([MarshalAs(UnmanagedType.BStr), In, Out] ref string sKey, [MarshalAs(UnmanagedType.BStr), In, Out, Optional] ref string sUnit, [MarshalAs(UnmanagedType.BStr), In, Out, Optional] ref string sHiValue, [Optional, MarshalAs(UnmanagedType.BStr), In, Out] ref string sLoValue);
        /// <summary>
        /// The copy is returned as the ILimit interface, not as CLimitClass.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern AnsurTypeLib.ILimit Clone();
        /// <summary>
        /// Load reads state from an XML element and reports through the IProgress passed in; Save
        /// takes the owning IXmlDocument and returns an IXmlElement, the counterpart of what Load
        /// consumes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Load([MarshalAs(UnmanagedType.Interface), In] AnsurTypeLib.IXmlElement ixeIn, [MarshalAs(UnmanagedType.Interface), In] AnsurTypeLib.IProgress iprLog);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern AnsurTypeLib.IXmlElement Save([MarshalAs(UnmanagedType.Interface), In] AnsurTypeLib.IXmlDocument ixdOwner);
        /// <summary>
        /// The float is tested natively and the outcome comes back as an EResultStatus;
        /// vPresetValue is optional and is marshaled as a VARIANT because of UnmanagedType.Struct.
        /// </summary>
        [return: ComAliasName("AnsurTypeLib.EResultStatus")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern AnsurTypeLib.EResultStatus TestValue([In] float rValue, [Optional, MarshalAs(UnmanagedType.Struct), In] object vPresetValue);
        /// <summary>
        /// Takes the owning test element; its result is not returned but is read later through
        /// get_Reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void UpdateReference([MarshalAs(UnmanagedType.Interface), In] AnsurTypeLib.ITestElement iteOwner);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern AnsurTypeLib.IConverter get_Converter();
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string get_InternalUnit();
        /// <summary>
        /// This overload takes a converter and internal unit; the converter is ref but only In, so
        /// any change the native side makes to that pointer is not copied back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Initialize([MarshalAs(UnmanagedType.Interface), In] ref AnsurTypeLib.IConverter icvConverter, [MarshalAs(UnmanagedType.BStr), In, Out] ref string sInternalUnit);
        /// <summary>
        /// Unlike the accessors, both arguments are required here, so the bound has no default.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern float CalculateLimitValue([In] float rPreset, [In, ComAliasName("AnsurTypeLib.ELimitValueType")] AnsurTypeLib.ELimitValueType elvHiLo);
    }
}
