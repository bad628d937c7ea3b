/*
 * Wraps two COM components as .NET classes whose methods and properties are all extern and have no
 * managed body, so every call is forwarded by the runtime's COM interop to the native object. Each
 * class pairs a GUID with ComImport and the FCanCreate flag, which lets managed code construct an
 * instance with new and activates the COM class registered under that GUID. Each class implements
 * its interfaces and routes events through the event interface named in ComSourceInterfaces, whose
 * string is a null-separated list ended by a double null. All state lives in the COM object.
 */
namespace iPlotLibrary
{
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// iPlotLimitXClass
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("9058E673-7D31-466F-A451-006C55792E8D")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("iPlotLibrary.IiPlotLimitXEvents\0\0")]
    public class iPlotLimitXClass : IiPlotLimitX, iPlotLimitX, IiPlotLimitXEvents_Event {
        
        /// <summary>
        /// DispId 10 must match the identifier the COM component publishes for this member.
        /// PreserveSig is not set, so a failing HRESULT from the native call surfaces in .NET as an
        /// exception rather than a return code.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        public virtual extern void ClearAllElements();
        
        /// <summary>
        /// The three doubles are marshalled as in-only values in the order Position, UpperLimit,
        /// LowerLimit. All three share one type, so swapping arguments at a call site still
        /// compiles and reaches the COM object unchanged.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        public virtual extern void AddBandElement([System.Runtime.InteropServices.InAttribute()] double Position, [System.Runtime.InteropServices.InAttribute()] double UpperLimit, [System.Runtime.InteropServices.InAttribute()] double LowerLimit);

        /// <summary>
        /// Color crosses the boundary as an unsigned 32-bit value. The enum-typed properties that
        /// follow are passed as their underlying enum values, so a value outside an enum's named
        /// members is still sent on to the component.
        /// </summary>
        public virtual extern uint Color { get; set; }
        public virtual extern TxPenStyle LineStyle { get; set; }
        public virtual extern int LineWidth { get; set; }
        public virtual extern TxBrushStyle FillStyle { get; set; }
        public virtual extern TxiPlotLimitStyle Style { get; set; }
        public virtual extern bool Enabled { get; set; }
        public virtual extern bool PopupEnabled { get; set; }
        public virtual extern bool UserCanMove { get; set; }
        public virtual extern bool Visible { get; set; }
        /// <summary>
        /// Line1Position and Line2Position are independent doubles. Nothing in this wrapper orders,
        /// compares or clamps them, so any range rule is enforced only by the COM object, if at
        /// all.
        /// </summary>
        public virtual extern double Line1Position { get; set; }
        public virtual extern double Line2Position { get; set; }
    }
    
    /// <summary>
    /// iPlotToolBarXClass
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("094E9180-A82A-4C91-A41A-FC0AE54041E7")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("iPlotLibrary.IiPlotToolBarXEvents\0\0")]
    public class iPlotToolBarXClass : IiPlotToolBarX, iPlotToolBarX, IiPlotToolBarXEvents_Event {
        
        /// <summary>
        /// Every toolbar method takes no arguments and returns void, so a caller gets no result
        /// back. Completion or failure is visible only as a normal return or an exception from the
        /// interop call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern void TurnOffCursor();
        
        /// <summary>
        /// DispIds run consecutively from 20 here through 31 at DoButtonClickPrint, one per method
        /// in declaration order. TurnOffCursor above uses 17.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        public virtual extern void DoButtonClickResume();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        public virtual extern void DoButtonClickPause();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        public virtual extern void DoButtonClickScrollAxesMode();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        public virtual extern void DoButtonClickZoomAxesMode();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        public virtual extern void DoButtonClickZoomBox();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        public virtual extern void DoButtonClickZoomOut();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        public virtual extern void DoButtonClickZoomIn();
        
        /// <summary>
        /// Sits mid-sequence at 27. Inserting a new method between these declarations must not
        /// shift the numbers of the ones after it, since each DispId is fixed by the component, not
        /// by position.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        public virtual extern void DoButtonClickCursor();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        public virtual extern void DoButtonClickEdit();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        public virtual extern void DoButtonClickCopy();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        public virtual extern void DoButtonClickSave();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        public virtual extern void DoButtonClickPrint();
        
        /// <summary>
        /// Declared last but numbered 38, after a gap from 31. Declaration order therefore does not
        /// track dispatch numbering, so a new member takes its published DispId whatever its
        /// position in the class.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(38)]
        public virtual extern void DoButtonClickSelect();
    }
}
