/*
 * Provides three RTF text helpers backed by a native COM object: joining two texts, testing
 * whether a text is RTF, and stripping RTF down to plain text.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ansurCore
{
    [TypeLibType((short) 2), ClassInterface((short) 0), Guid("D0F40C32-BCFD-11D5-9B30-0050DA3393D8"), ComImport]
    public class CRTFProcessorClass : _CRTFProcessor, CRTFProcessor
    {
        /// <summary>
        /// DispIds fix the member numbers that late-bound IDispatch callers use. Every argument is
        /// an In/Out BSTR, so the native side can rewrite the inputs as well as return a result.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60030001), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string AppendRTFText([MarshalAs(UnmanagedType.BStr), In, Out] ref string sText1, [MarshalAs(UnmanagedType.BStr), Out, In] ref string sText2);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030002)]
        public virtual extern bool IsRTF([MarshalAs(UnmanagedType.BStr), In, Out] ref string sText);
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60030003), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string StripRTF([MarshalAs(UnmanagedType.BStr), In, Out] ref string sTextRTF);
    }
}
