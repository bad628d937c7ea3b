/*
 * Wraps a native COM service record that exposes four string properties (complete record, ID,
 * status and value), each with a get_ and set_ method. Every call is an extern InternalCall
 * forwarded to the object created from the class GUID, so the record's storage lives natively.
 * Initialize fills a record from an element filter plus status and value strings, Clone copies it,
 * and Load and Save move it to and from XML.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ansurCore
{
    [ClassInterface((short) 0), Guid("BE9EF4BE-AC5D-11D3-9A8E-0050DA3393D8"), ComImport, TypeLibType((short) 2)]
    public class CServiceRecordClass : _CServiceRecord, CServiceRecord, AnsurTypeLib.IServiceRecord
    {
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string get_CompleteRecord();
        /// <summary>
        /// Setters take the new string by ref with In and Out, so the caller's variable may hold a
        /// different string once the call returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_CompleteRecord([MarshalAs(UnmanagedType.BStr), In, Out] ref string __MIDL_0254);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string get_ID();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_ID([MarshalAs(UnmanagedType.BStr), In, Out] ref string __MIDL_0255);
        /// <summary>
        /// Status and value are set separately here, but Initialize also receives them together as
        /// sStatus and sValues.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_Status([MarshalAs(UnmanagedType.BStr), In, Out] ref string __MIDL_0256);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_value([MarshalAs(UnmanagedType.BStr), In, Out] ref string __MIDL_0257);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string get_Status();
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string get_value();
        /// <summary>
        /// The filter is an input-only interface pointer, while both strings are In/Out BSTRs that
        /// may be rewritten.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Initialize([MarshalAs(UnmanagedType.Interface), In] AnsurTypeLib.IElementFilter iefFilter, [MarshalAs(UnmanagedType.BStr), In, Out] ref string sStatus, [MarshalAs(UnmanagedType.BStr), In, Out] ref string sValues);
        /// <summary>
        /// The copy comes back as the IServiceRecord interface, not as CServiceRecordClass.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern AnsurTypeLib.IServiceRecord Clone();
        /// <summary>
        /// Load reads from the given XML element and reports through iprLog; Save returns a new
        /// element for the owner document.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Load([MarshalAs(UnmanagedType.Interface), In] AnsurTypeLib.IXmlElement ixeIn, [MarshalAs(UnmanagedType.Interface), In] AnsurTypeLib.IProgress iprLog);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern AnsurTypeLib.IXmlElement Save([MarshalAs(UnmanagedType.Interface), In] AnsurTypeLib.IXmlDocument ixdOwner);
    }
}
