/*
 * Wraps a native COM record keyed by a plug-in ID and an integer MTIID, holding three descriptive
 * strings and a collection of named custom data items. Every method is an extern InternalCall
 * forwarded to the object created from the class GUID. Identity is set by Initialize, the three
 * strings by StoreMTIData and extra entries by AddCustomData, while Load and Save move state to
 * and from XML. The string fields have only get_ methods here, so StoreMTIData is the only way
 * shown to change them.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ansurCore
{
    [TypeLibType((short) 2), Guid("17EF47B1-647E-11D4-BF79-0050DA3393D8"), ClassInterface((short) 0), ComImport]
    public class CMTIDataClass : _CMTIData, CMTIData, AnsurTypeLib.IMTIData
    {
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string get_PlugInID();
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string get_SerialNo();
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string get_FWVersion();
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string get_MTIType();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int get_MTIID();
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern AnsurTypeLib.IItemCollection get_CustomData();
        /// <summary>
        /// The plug-in ID goes as an In/Out BSTR, so the caller's string may be replaced on return;
        /// the MTIID is a plain int passed by value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Initialize([MarshalAs(UnmanagedType.BStr), In, Out] ref string sPlugInID, [In] int iMTIID);
        /// <summary>
        /// All three strings are set in one call, each as an In/Out BSTR that may come back
        /// changed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void StoreMTIData([MarshalAs(UnmanagedType.BStr), In, Out] ref string sType, [MarshalAs(UnmanagedType.BStr), In, Out] ref string sSerialNo, [MarshalAs(UnmanagedType.BStr), In, Out] ref string sVersion);
        /// <summary>
        /// Returns the IDataItem for the named entry; both name and data are In/Out BSTRs.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern AnsurTypeLib.IDataItem AddCustomData([MarshalAs(UnmanagedType.BStr), In, Out] ref string sItemName, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sData);
        /// <summary>
        /// Load logs through the IProgress given; Save builds its element within the owner document
        /// passed in.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Load([MarshalAs(UnmanagedType.Interface), In] AnsurTypeLib.IXmlElement ixeIn, [In, MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IProgress iprLog);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern AnsurTypeLib.IXmlElement Save([MarshalAs(UnmanagedType.Interface), In] AnsurTypeLib.IXmlDocument ixdOwner);
    }
}
