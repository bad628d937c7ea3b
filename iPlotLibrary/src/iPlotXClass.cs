/*
 * Declares the managed face of a COM plotting control so that .NET code can create it and call
 * into it. Every member is an extern with no managed body: the runtime forwards each call across
 * COM interop to the native object and marshals arguments and results according to the attributes
 * on each declaration. The public virtual members carry dispatch IDs, and a second set of members
 * implements IiPlotCustomX explicitly, so which declaration a call reaches depends on whether the
 * caller holds the class or that interface. The class keeps no managed state of its own, so both
 * sets act on the same native object.
 */
namespace iPlotLibrary
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using stdole;

    /// <summary>
    /// ComImport with this Guid makes `new iPlotXClass()` ask COM to create the registered class
    /// with that CLSID instead of building a managed object. ClassInterfaceType.None means no class
    /// interface is generated, so callers work through the listed interfaces. ComSourceInterfaces
    /// names the event interface as a double-null-terminated list, which is how the runtime wires
    /// IiPlotXEvents_Event handlers to the native events. The type library flags mark the class as
    /// creatable, licensed and a control.
    /// </summary>
    [ComImport, Guid("1791C036-8981-492A-BD28-F2331BC9B7C7"), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("iPlotLibrary.IiPlotXEvents\0\0"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    public class iPlotXClass : IiPlotX, iPlotX, IiPlotXEvents_Event, IiPlotCustomX
    {
        /// <summary>
        /// -552 is the standard OLE dispatch ID for an about box, so containers that look up that
        /// ID find this method. InternalCall with no body means the runtime routes the call to the
        /// native object, and a failing HRESULT surfaces as an exception rather than a return
        /// value.
        /// </summary>
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        /// <summary>
        /// C# has no named indexed properties, so this indexed getter appears as a plain method.
        /// Index is passed through unchecked, which leaves any range handling to the control. The
        /// returned interface pointer comes back wrapped as an iPlotAxisX runtime-callable wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern iPlotAxisX get_YAxis([In] int Index);
        /// <summary>
        /// Same pattern as get_YAxis: the index goes over as a 32-bit int, and the interface
        /// marshalling yields a wrapper around the native legend object rather than a copy.
        /// </summary>
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern iPlotLegendX get_Legend([In] int Index);
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern iPlotToolBarX get_ToolBar([In] int Index);
        /// <summary>
        /// 0x5f is 95. The dispatch IDs in this class mix hex and decimal literals, so compare them
        /// by value when checking for clashes; for example, DispId(80) is 0x50 and sits between
        /// 0x4f and 0x51.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x5f)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern iPlotDataViewX get_DataView([In] int Index);
        /// <summary>
        /// 0x1a and 0x1b (26 and 27) are separate native calls. This class records nothing between
        /// a disable and an enable, so ordering and pairing are left entirely to the caller.
        /// </summary>
        [DispId(0x1a), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DisableLayoutManager();
        [DispId(0x1b), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void EnableLayoutManager();
        /// <summary>
        /// DisableAllTracking and EnableAllTracking follow the same shape as the layout manager
        /// pair: two stateless forwards with adjacent IDs 0x2e and 0x2f.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x2e)]
        public virtual extern void DisableAllTracking();
        [DispId(0x2f), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void EnableAllTracking();
        /// <summary>
        /// The int result comes straight from the control. Nothing here checks or keeps it, so a
        /// caller who needs to refer to the new axis later must hold on to the value.
        /// </summary>
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int AddXAxis();
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int AddYAxis();
        [DispId(10), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int AddLegend();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(11)]
        public virtual extern int AddToolBar();
        [DispId(12), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int AddDataView();
        /// <summary>
        /// AddChannel has ID 4, among the lowest in the class. Like the other Add calls, it returns
        /// the control's int unchanged.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int AddChannel();
        /// <summary>
        /// The RemoveAll calls take no arguments and return nothing, so the caller cannot see how
        /// many items were removed. The matching Count properties on IiPlotCustomX can be read
        /// before or after the call to find out.
        /// </summary>
        [DispId(13), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RemoveAllXAxes();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(14)]
        public virtual extern void RemoveAllYAxes();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(15)]
        public virtual extern void RemoveAllLegends();
        [DispId(0x10), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RemoveAllToolBars();
        [DispId(0x11), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RemoveAllDataViews();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x12)]
        public virtual extern void RemoveAllChannels();
        /// <summary>
        /// Each Delete call takes an index that is not range-checked on the managed side. An
        /// out-of-range value reaches the control as is, and any failing HRESULT it reports is
        /// raised as an exception.
        /// </summary>
        [DispId(0x30), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DeleteToolBar([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x31)]
        public virtual extern void DeleteLegend([In] int Index);
        [DispId(50), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DeleteXAxis([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x33)]
        public virtual extern void DeleteYAxis([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x34)]
        public virtual extern void DeleteChannel([In] int Index);
        [DispId(0x35), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DeleteDataView([In] int Index);
        /// <summary>
        /// ShowPropertyEditor takes no arguments. Whatever the editor does to the control's state
        /// happens natively, and this class has no cached values that could fall out of step with
        /// it.
        /// </summary>
        [DispId(0x36), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ShowPropertyEditor();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(60)]
        public virtual extern void RemoveAllAnnotations();
        [DispId(0x3d), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DeleteAnnotation([In] int Index);
        [DispId(0x3e), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int AddAnnotation();
        /// <summary>
        /// 0x40 is 64. This getter returns an annotation wrapper for the given index, and it pairs
        /// with AddAnnotation and DeleteAnnotation just above, which use the neighbouring IDs 0x3e
        /// and 0x3d.
        /// </summary>
        [DispId(0x40), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern iPlotAnnotationX get_Annotation([In] int Index);
        /// <summary>
        /// Value is marshalled as a BSTR, so the managed string becomes a length-prefixed COM
        /// string for the duration of the call, and a null string goes over as a null BSTR.
        /// Whatever the control returns for a name it does not find is passed back unchanged.
        /// </summary>
        [DispId(0x41), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int GetChannelIndexByName([In, MarshalAs(UnmanagedType.BStr)] string Value);
        [DispId(0x42), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int GetXAxisIndexByName([In, MarshalAs(UnmanagedType.BStr)] string Value);
        [DispId(0x43), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int GetYAxisIndexByName([MarshalAs(UnmanagedType.BStr), In] string Value);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x45)]
        public virtual extern void PrintChart();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(70)]
        public virtual extern void CopyToClipBoard();
        [DispId(0x4e), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Save();
        /// <summary>
        /// The result is the stdole IPictureDisp OLE picture interface, wrapped for COM, not a
        /// managed image. Turning it into one needs a separate conversion.
        /// </summary>
        [DispId(0x48), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")]
        public virtual extern IPictureDisp GetSnapShotPicture();
        [DispId(0x49), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RepaintAll();
        /// <summary>
        /// BeginUpdate/EndUpdate and Lock/Unlock are independent forwards; this class holds no
        /// counter or flag that links them. If the control expects them to be paired, only a
        /// try/finally in the calling code can make sure the second call happens when an exception
        /// is thrown.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4a)]
        public virtual extern void BeginUpdate();
        [DispId(0x4b), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void EndUpdate();
        [DispId(0x4c), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Lock();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4d)]
        public virtual extern void Unlock();
        [DispId(0x4f), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ClearAllData();
        /// <summary>
        /// XValue crosses as a double. Data is marshalled as a VARIANT (UnmanagedType.Struct), so a
        /// managed array travels as a SAFEARRAY inside the variant and a boxed scalar travels as
        /// the matching variant type. How the elements are read is decided by the control.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(80)]
        public virtual extern void AddDataArray([In] double XValue, [In, MarshalAs(UnmanagedType.Struct)] object Data);
        /// <summary>
        /// GetNow returns the control's raw double. Nothing here converts it to a DateTime or any
        /// other managed type.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x51)]
        public virtual extern double GetNow();
        /// <summary>
        /// The file name crosses as a BSTR and is not checked or normalised here. Load and save
        /// calls share this shape and pass the path through unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x52)]
        public virtual extern void SavePropertiesToFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [DispId(0x53), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void LoadPropertiesFromFile([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x54)]
        public virtual extern void SaveDataToFile([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x55)]
        public virtual extern void LoadDataFromFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        /// <summary>
        /// Append uses the default COM interop marshalling for bool, which is VARIANT_BOOL, so true
        /// arrives on the native side as -1 and false as 0.
        /// </summary>
        [DispId(0x58), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void LogActivate([In] bool Append);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x59)]
        public virtual extern void LogDeactivate();
        /// <summary>
        /// 0x5c is 92. This getter, AddDataCursor (0x5e), DeleteDataCursor (0x60) and
        /// RemoveAllDataCursors (0x67) make up the data cursor calls; their IDs are spread out
        /// rather than consecutive.
        /// </summary>
        [DispId(0x5c), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern iPlotDataCursorX get_DataCursor([In] int Index);
        [DispId(0x5e), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int AddDataCursor();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60)]
        public virtual extern void DeleteDataCursor([In] int Index);
        [DispId(0x67), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RemoveAllDataCursors();
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern iPlotLimitX get_Limit([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x61)]
        public virtual extern int AddLimit();
        [DispId(0x62), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DeleteLimit([In] int Index);
        [DispId(0x63), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RemoveAllLimits();
        /// <summary>
        /// 100 is 0x64, so this ID follows RemoveAllLimits at 0x63. The two image-saving calls that
        /// follow use 0x65 and 0x66.
        /// </summary>
        [DispId(100), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SaveImageToBitmap([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [DispId(0x65), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SaveImageToMetaFile([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        /// <summary>
        /// Compression is passed as a raw int with no managed range check, and Progressive crosses
        /// as VARIANT_BOOL. Any limit on Compression is enforced by the control, if at all.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x66)]
        public virtual extern void SaveImageToJPEG([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Compression, [In] bool Progressive);
        [DispId(0x68), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SaveTranslationsToFile([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [DispId(0x69), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void LoadTranslationsFromFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [DispId(0x6a), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RemoveAllTranslations();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6b)]
        public virtual extern void DeleteTranslation([In] int Index);
        /// <summary>
        /// Both strings cross as BSTRs. The int that comes back is returned unchanged, and it is
        /// not linked to TranslationCount by anything in this class.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6c)]
        public virtual extern int AddTranslation([MarshalAs(UnmanagedType.BStr), In] string OriginalString, [MarshalAs(UnmanagedType.BStr), In] string ReplacementString);
        /// <summary>
        /// TranslationCount is declared as a method, unlike the read-only Count properties on
        /// IiPlotCustomX, so it must be called with parentheses.
        /// </summary>
        [DispId(0x6d), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int TranslationCount();
        /// <summary>
        /// 110 is 0x6e. Together with GetTranslationReplacementString (0x6f), it reads one stored
        /// pair by index. The BSTR result becomes a new managed string on each call.
        /// </summary>
        [DispId(110), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetTranslationOriginalString([In] int Index);
        [DispId(0x6f), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetTranslationReplacementString([In] int Index);
        [DispId(0x70), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern iPlotLabelX get_Labels([In] int Index);
        [DispId(0x72), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int AddLabel();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x73)]
        public virtual extern void DeleteLabel([In] int Index);
        [DispId(0x74), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RemoveAllLabels();
        /// <summary>
        /// 0x1069 and 0x1068 (4201 and 4200) sit far above the other IDs. The VARIANT result is
        /// unmarshalled to whatever managed type matches the variant the control returns, so
        /// callers must cast it to that runtime type.
        /// </summary>
        [DispId(0x1069), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetBytesJPEG([In] int Compression, [In] bool Progressive);
        /// <summary>
        /// The result is returned as a 32-bit int exactly as the control supplies it. Nothing here
        /// turns it into an IntPtr or an object reference.
        /// </summary>
        [DispId(0x1068), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int GetObjectPointer();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x81)]
        public virtual extern void SaveAnnotationsToFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [DispId(130), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void LoadAnnotationsFromFile([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        /// <summary>
        /// X and Y are ints, Transparent crosses as VARIANT_BOOL, and the device context handle is
        /// passed as a 32-bit int. The caller keeps ownership of that device context, and nothing
        /// here releases it. 0x10cc is 4300.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x10cc)]
        public virtual extern void iPaintToDC([In] int X, [In] int Y, [In] bool Transparent, [In] int DC);
        /// <summary>
        /// 500 is 0x1f4. This is the indexed getter for channels, and AddChannel, DeleteChannel and
        /// RemoveAllChannels act on the same set.
        /// </summary>
        [DispId(500), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern iPlotChannelX get_Channel([In] int Index);

        /// <summary>
        /// An explicit implementation like this is reachable only through an IiPlotCustomX
        /// reference. TypeLibFunc 0x400 is FNonBrowsable, which hides this property and
        /// DataViewZVert from property browsers while leaving them callable. The getter and setter
        /// are separate native calls.
        /// </summary>
        extern int IiPlotCustomX.DataViewZHorz { [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x400)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x400)] set; }

        extern int IiPlotCustomX.DataViewZVert { [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x400)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x400)] set; }

        /// <summary>
        /// Properties declared only on IiPlotCustomX, like this one, have no public member on the
        /// class. Code holding an iPlotXClass must cast to IiPlotCustomX to read or set them.
        /// </summary>
        extern bool IiPlotCustomX.XYAxesReverse { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// The four outer margin properties are independent ints, and setting one does not touch
        /// the others on the managed side.
        /// </summary>
        extern int IiPlotCustomX.OuterMarginLeft { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        extern int IiPlotCustomX.OuterMarginTop { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        extern int IiPlotCustomX.OuterMarginRight { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        extern int IiPlotCustomX.OuterMarginBottom { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// The enum crosses as its underlying integer, so a value that does not belong to
        /// TxPrinterOrientation would still be passed through without a check here.
        /// </summary>
        extern TxPrinterOrientation IiPlotCustomX.PrintOrientation { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// The print margins are doubles, unlike the int outer margins above. The two sets are
        /// separate properties, and neither is derived from the other here.
        /// </summary>
        extern double IiPlotCustomX.PrintMarginLeft { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        extern double IiPlotCustomX.PrintMarginTop { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        extern double IiPlotCustomX.PrintMarginRight { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        extern double IiPlotCustomX.PrintMarginBottom { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        extern bool IiPlotCustomX.PrintShowDialog { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// UpdateFrameRate and AutoFrameRate are separate native properties. Any rule for how one
        /// affects the other is applied by the control, not here.
        /// </summary>
        extern int IiPlotCustomX.UpdateFrameRate { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// OLE_COLOR is carried as a uint, not as System.Drawing.Color.
        /// System.Drawing.ColorTranslator works with OLE colors as int, so a cast is needed in each
        /// direction.
        /// </summary>
        [ComAliasName("stdole.OLE_COLOR")]
        extern uint IiPlotCustomX.BackGroundColor { [MethodImpl(MethodImplOptions.InternalCall)] [return: ComAliasName("stdole.OLE_COLOR")] get; [param: In, ComAliasName("stdole.OLE_COLOR")] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// BorderStyle crosses as the TxiBevelStyle enum's integer value, with no validation on the
        /// managed side.
        /// </summary>
        extern TxiBevelStyle IiPlotCustomX.BorderStyle { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        extern bool IiPlotCustomX.AutoFrameRate { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// This is a second declaration of AboutBox, used only for calls made through
        /// IiPlotCustomX. The public AboutBox above serves calls made on the class, and both reach
        /// the same native object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.AboutBox();
        /// <summary>
        /// This is an indexer on IiPlotCustomX that returns an axis wrapper for the given index. In
        /// C# it is written as `((IiPlotCustomX)plot)[i]`, because the explicit implementation
        /// hides it from the class.
        /// </summary>
        extern iPlotAxisX IiPlotCustomX.this[[In] int Index] { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DisableLayoutManager();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.EnableLayoutManager();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DisableAllTracking();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.EnableAllTracking();
        /// <summary>
        /// The Add, RemoveAll and Delete members declared again here duplicate the public ones for
        /// calls made through IiPlotCustomX. They carry no DispId, so the interface's own
        /// definition determines how each call is bound.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.AddXAxis();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.AddYAxis();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.AddLegend();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.AddToolBar();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.AddDataView();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.AddChannel();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.RemoveAllXAxes();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.RemoveAllYAxes();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.RemoveAllLegends();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.RemoveAllToolBars();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.RemoveAllDataViews();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.RemoveAllChannels();
        /// <summary>
        /// The Count properties are get-only. Changing how many items there are goes through the
        /// Add, Delete and RemoveAll calls, and each read is a fresh native call rather than a
        /// cached value.
        /// </summary>
        extern int IiPlotCustomX.XAxisCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }

        extern int IiPlotCustomX.YAxisCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }

        extern int IiPlotCustomX.LegendCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }

        extern int IiPlotCustomX.ToolBarCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }

        extern int IiPlotCustomX.DataViewCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }

        extern int IiPlotCustomX.ChannelCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }

        /// <summary>
        /// HintsShow, HintsPause and HintsHidePause are three independent properties, and setting
        /// the two int values does not change HintsShow here.
        /// </summary>
        extern bool IiPlotCustomX.HintsShow { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        extern int IiPlotCustomX.HintsPause { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        extern int IiPlotCustomX.HintsHidePause { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteToolBar([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteLegend([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteXAxis([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteYAxis([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteChannel([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteDataView([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.ShowPropertyEditor();
        extern bool IiPlotCustomX.TitleVisible { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// TitleText crosses as a BSTR in both directions, so each read returns a new managed
        /// string and each write sends a new BSTR.
        /// </summary>
        extern string IiPlotCustomX.TitleText { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        extern double IiPlotCustomX.TitleMargin { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// IFontDisp is the stdole font interface. Reading it returns a COM wrapper around the
        /// native font, and setting it passes an interface pointer rather than copying font fields.
        /// </summary>
        [ComAliasName("stdole.IFontDisp")]
        extern IFontDisp IiPlotCustomX.TitleFont { [return: ComAliasName("stdole.IFontDisp"), MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In, ComAliasName("stdole.IFontDisp"), MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [ComAliasName("stdole.OLE_COLOR")]
        extern uint IiPlotCustomX.TitleFontColor { [MethodImpl(MethodImplOptions.InternalCall)] [return: ComAliasName("stdole.OLE_COLOR")] get; [param: In, ComAliasName("stdole.OLE_COLOR")] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.RemoveAllAnnotations();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteAnnotation([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.AddAnnotation();
        /// <summary>
        /// AnnotationCount is get-only, like the other counts, and moves with AddAnnotation,
        /// DeleteAnnotation and RemoveAllAnnotations.
        /// </summary>
        extern int IiPlotCustomX.AnnotationCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.GetChannelIndexByName([MarshalAs(UnmanagedType.BStr), In] string Value);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.GetXAxisIndexByName([MarshalAs(UnmanagedType.BStr), In] string Value);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.GetYAxisIndexByName([MarshalAs(UnmanagedType.BStr), In] string Value);
        /// <summary>
        /// UserCanEditObjects and UserCanAddRemoveChannels further down are plain bool properties.
        /// Any effect they have on user interaction is applied natively.
        /// </summary>
        extern bool IiPlotCustomX.UserCanEditObjects { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.PrintChart();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.CopyToClipBoard();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.Save();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: ComAliasName("stdole.IPictureDisp"), MarshalAs(UnmanagedType.Interface)]
        extern IPictureDisp IiPlotCustomX.GetSnapShotPicture();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.RepaintAll();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.BeginUpdate();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.EndUpdate();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.Lock();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.Unlock();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.ClearAllData();
        /// <summary>
        /// This is the interface-side AddDataArray, with the same VARIANT marshalling of Data as
        /// the public declaration.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.AddDataArray([In] double XValue, [MarshalAs(UnmanagedType.Struct), In] object Data);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern double IiPlotCustomX.GetNow();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.SavePropertiesToFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.LoadPropertiesFromFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.SaveDataToFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.LoadDataFromFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        /// <summary>
        /// LogFileName and LogBufferSize are read and written as separate native properties,
        /// independent of LogActivate and LogDeactivate. LoggingActive below is get-only and is the
        /// way to read the logging state through this interface.
        /// </summary>
        extern string IiPlotCustomX.LogFileName { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr), In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        extern int IiPlotCustomX.LogBufferSize { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.LogActivate([In] bool Append);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.LogDeactivate();
        extern bool IiPlotCustomX.LoggingActive { [MethodImpl(MethodImplOptions.InternalCall)] get; }

        /// <summary>
        /// ComponentHandle is a get-only 32-bit int, returned as the control supplies it with no
        /// conversion to IntPtr.
        /// </summary>
        extern int IiPlotCustomX.ComponentHandle { [MethodImpl(MethodImplOptions.InternalCall)] get; }

        extern int IiPlotCustomX.DataCursorCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.AddDataCursor();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteDataCursor([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.RemoveAllDataCursors();
        /// <summary>
        /// LimitCount is read-only. The limit objects themselves come from get_Limit on the class,
        /// because IiPlotCustomX declares no indexed limit getter in this class.
        /// </summary>
        extern int IiPlotCustomX.LimitCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.AddLimit();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteLimit([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.RemoveAllLimits();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.SaveImageToBitmap([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.SaveImageToMetaFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.SaveImageToJPEG([MarshalAs(UnmanagedType.BStr), In] string FileName, [In] int Compression, [In] bool Progressive);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.SaveTranslationsToFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.LoadTranslationsFromFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.RemoveAllTranslations();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteTranslation([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.AddTranslation([MarshalAs(UnmanagedType.BStr), In] string OriginalString, [MarshalAs(UnmanagedType.BStr), In] string ReplacementString);
        /// <summary>
        /// TranslationCount is a method here too, matching the public declaration rather than the
        /// Count properties.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.TranslationCount();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string IiPlotCustomX.GetTranslationOriginalString([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string IiPlotCustomX.GetTranslationReplacementString([In] int Index);
        /// <summary>
        /// LabelCount is get-only. The labels are reached through get_Labels on the class, whose ID
        /// is 0x70.
        /// </summary>
        extern int IiPlotCustomX.LabelCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.AddLabel();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteLabel([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.RemoveAllLabels();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        extern object IiPlotCustomX.GetBytesJPEG([In] int Compression, [In] bool Progressive);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.GetObjectPointer();
        /// <summary>
        /// OptionSaveAllProperties is a plain bool forward. This class does not read it itself.
        /// </summary>
        extern bool IiPlotCustomX.OptionSaveAllProperties { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// HintsFont and AnnotationDefaultFont use the same IFontDisp marshalling as TitleFont, and
        /// their colors use the OLE_COLOR uint convention.
        /// </summary>
        [ComAliasName("stdole.IFontDisp")]
        extern IFontDisp IiPlotCustomX.HintsFont { [return: ComAliasName("stdole.IFontDisp"), MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In, ComAliasName("stdole.IFontDisp"), MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [ComAliasName("stdole.OLE_COLOR")]
        extern uint IiPlotCustomX.HintsFontColor { [MethodImpl(MethodImplOptions.InternalCall)] [return: ComAliasName("stdole.OLE_COLOR")] get; [param: In, ComAliasName("stdole.OLE_COLOR")] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [ComAliasName("stdole.IFontDisp")]
        extern IFontDisp IiPlotCustomX.AnnotationDefaultFont { [MethodImpl(MethodImplOptions.InternalCall)] [return: ComAliasName("stdole.IFontDisp"), MarshalAs(UnmanagedType.Interface)] get; [param: In, ComAliasName("stdole.IFontDisp"), MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [ComAliasName("stdole.OLE_COLOR")]
        extern uint IiPlotCustomX.AnnotationDefaultFontColor { [MethodImpl(MethodImplOptions.InternalCall)] [return: ComAliasName("stdole.OLE_COLOR")] get; [param: In, ComAliasName("stdole.OLE_COLOR")] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// The brush and pen style properties cross as their enums' integer values. The property
        /// names are used exactly as the interface declares them.
        /// </summary>
        extern TxBrushStyle IiPlotCustomX.AnnotationDefaultBrushStlye { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [ComAliasName("stdole.OLE_COLOR")]
        extern uint IiPlotCustomX.AnnotationDefaultBrushColor { [MethodImpl(MethodImplOptions.InternalCall)] [return: ComAliasName("stdole.OLE_COLOR")] get; [param: In, ComAliasName("stdole.OLE_COLOR")] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        extern TxPenStyle IiPlotCustomX.AnnotationDefaultPenStlye { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [ComAliasName("stdole.OLE_COLOR")]
        extern uint IiPlotCustomX.AnnotationDefaultPenColor { [MethodImpl(MethodImplOptions.InternalCall)] [return: ComAliasName("stdole.OLE_COLOR")] get; [param: In, ComAliasName("stdole.OLE_COLOR")] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// AnnotationDefaultPenWidth is a plain int with no range check on the managed side.
        /// </summary>
        extern int IiPlotCustomX.AnnotationDefaultPenWidth { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// Width and Height are declared only on IiPlotCustomX in this class, so size is read or
        /// set through a cast to that interface.
        /// </summary>
        extern int IiPlotCustomX.Width { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        extern int IiPlotCustomX.Height { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        extern bool IiPlotCustomX.UserCanAddRemoveChannels { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.SaveAnnotationsToFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.LoadAnnotationsFromFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        /// <summary>
        /// This is the interface-side iPaintToDC, with the same 32-bit int device context and
        /// VARIANT_BOOL Transparent as the public declaration.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.iPaintToDC([In] int X, [In] int Y, [In] bool Transparent, [In] int DC);
        /// <summary>
        /// Visible and Enabled are independent bool properties forwarded to the control.
        /// </summary>
        extern bool IiPlotCustomX.Visible { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        extern bool IiPlotCustomX.Enabled { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        extern TxiPlotFormStyle IiPlotCustomX.EditorFormStyle { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// CopyToClipBoardFormat is a separate property from the CopyToClipBoard call, and the call
        /// takes no format argument.
        /// </summary>
        extern TxiPlotExportFormat IiPlotCustomX.CopyToClipBoardFormat { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        extern string IiPlotCustomX.PrintDocumentName { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// ClipAnnotationsToAxes is a plain bool forward, the last of the properties implemented
        /// explicitly for IiPlotCustomX.
        /// </summary>
        extern bool IiPlotCustomX.ClipAnnotationsToAxes { [MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }
}
