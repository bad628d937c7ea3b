/*
 * Exposes a COM X-Y plot control to managed code as an imported class whose members are all extern
 * and marked InternalCall, so no C# body runs. Instead, the runtime turns each call into a call on
 * the wrapped COM object, using the DispId and MarshalAs attributes to pick the member and convert
 * arguments. Sub-objects such as axes, legends, channels and cursors come back from get_ accessors
 * as interface wrappers. A second block re-declares much of the same surface, plus margins,
 * colors, fonts, counts and flags, as explicit IiPlotCustomX members reachable only through a
 * cast. The class declares no fields, so all state lives in the control and pairing calls such as
 * BeginUpdate with EndUpdate is left to the caller.
 */
namespace iPlotLibrary {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Class defining an X-Y plot control.
    /// </summary>
    [TypeLibType(((System.Int16)(38)))]
    [Guid("D1CAE8F4-6DFF-4187-B1B8-DDCF91F98A8A")]
    [ComSourceInterfaces("iPlotLibrary.IiXYPlotXEvents\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class iXYPlotXClass : IiXYPlotX, iXYPlotX, IiXYPlotXEvents_Event, IiPlotCustomX {
        /// <summary>
        /// Negative dispatch ids are reserved by OLE automation for standard members, and -552 is
        /// the standard about-box id, so this call reaches the control's built-in about box rather
        /// than a custom method.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-552)]
        public virtual extern void AboutBox();

        /// <summary>
        /// C# cannot declare named indexed properties, so the type library's indexed YAxis property
        /// appears as this get_ method, with SpecialName marking it as an accessor. Index crosses
        /// unchecked. Because the declaration lacks PreserveSig, a failure HRESULT from the control
        /// for a bad Index surfaces as an exception rather than a null return. The result is an
        /// interface pointer wrapped in a runtime callable wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(2)]
        [SpecialName()]
        public virtual extern iPlotAxisX get_YAxis([In()] int Index);

        /// <summary>
        /// No wrapper is cached here, so each call crosses into the control again; hold the
        /// returned wrapper when reading several of its members in a row.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(8)]
        [SpecialName()]
        public virtual extern iPlotLegendX get_Legend([In()] int Index);

        /// <summary>
        /// The dispatch id is the only link between this declaration and the control's member. Ids
        /// are not contiguous (5 here, 95 for get_DataView), and editing one would route calls to
        /// another member or to none.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(5)]
        [SpecialName()]
        public virtual extern iPlotToolBarX get_ToolBar([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(95)]
        [SpecialName()]
        public virtual extern iPlotDataViewX get_DataView([In()] int Index);

        /// <summary>
        /// No managed flag records that the layout manager is off, so code that calls
        /// DisableLayoutManager must itself make sure EnableLayoutManager follows, for instance
        /// from a finally block.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(26)]
        public virtual extern void DisableLayoutManager();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(27)]
        public virtual extern void EnableLayoutManager();

        /// <summary>
        /// As with the layout pair, tracking state is held only by the control; after two Disable
        /// calls and one Enable call, the result is whatever the control keeps, which this class
        /// can neither see nor correct.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(46)]
        public virtual extern void DisableAllTracking();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(47)]
        public virtual extern void EnableAllTracking();

        /// <summary>
        /// The int result is passed back from the control unchanged; nothing in this declaration
        /// relates it to the Index parameters of the accessors and Delete methods, so rely on the
        /// control's own contract before using it as one.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        public virtual extern int AddXAxis();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        public virtual extern int AddYAxis();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        public virtual extern int AddLegend();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern int AddToolBar();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(12)]
        public virtual extern int AddDataView();

        /// <summary>
        /// AddChannel creates the channel inside the control; the channel object itself is obtained
        /// separately through get_Channel, which returns the X-Y specific iXYPlotChannelX type.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern int AddChannel();

        /// <summary>
        /// Removal happens inside the COM object only. Wrappers previously returned by the get_
        /// accessors are not released by this managed call; their lifetime still follows garbage
        /// collection or Marshal.ReleaseComObject.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(13)]
        public virtual extern void RemoveAllXAxes();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(14)]
        public virtual extern void RemoveAllYAxes();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern void RemoveAllLegends();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern void RemoveAllToolBars();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern void RemoveAllDataViews();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(18)]
        public virtual extern void RemoveAllChannels();

        /// <summary>
        /// Index is marked In and passed by value, so the control cannot report anything back
        /// through it; the only signal of a bad Index is an exception raised from a failure
        /// HRESULT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(48)]
        public virtual extern void DeleteToolBar([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(49)]
        public virtual extern void DeleteLegend([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(50)]
        public virtual extern void DeleteXAxis([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(51)]
        public virtual extern void DeleteYAxis([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(52)]
        public virtual extern void DeleteChannel([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(53)]
        public virtual extern void DeleteDataView([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(54)]
        public virtual extern void ShowPropertyEditor();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(60)]
        public virtual extern void RemoveAllAnnotations();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(61)]
        public virtual extern void DeleteAnnotation([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(62)]
        public virtual extern int AddAnnotation();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(64)]
        [SpecialName()]
        public virtual extern iPlotAnnotationX get_Annotation([In()] int Index);

        /// <summary>
        /// The name is marshaled as a BSTR, and a null string crosses as a null BSTR. What the
        /// control returns for a null or unmatched name is its own decision, so check the result
        /// before using it as an index.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(65)]
        public virtual extern int GetChannelIndexByName([In()] [MarshalAs(UnmanagedType.BStr)] string Value);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(66)]
        public virtual extern int GetXAxisIndexByName([In()] [MarshalAs(UnmanagedType.BStr)] string Value);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(67)]
        public virtual extern int GetYAxisIndexByName([In()] [MarshalAs(UnmanagedType.BStr)] string Value);

        /// <summary>
        /// Orientation, margins, document name and dialog display for printing are declared only as
        /// IiPlotCustomX members further down, so they are reached through a cast to that interface
        /// rather than on this public surface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(69)]
        public virtual extern void PrintChart();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(70)]
        public virtual extern void CopyToClipBoard();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(78)]
        public virtual extern void Save();

        /// <summary>
        /// The picture returns as a stdole.IPictureDisp wrapper owned by the caller. ComAliasName
        /// only records the stdole type name for tools and changes no marshaling.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [return: ComAliasName("stdole.IPictureDisp")]
        [DispId(72)]
        public virtual extern stdole.IPictureDisp GetSnapShotPicture();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(73)]
        public virtual extern void RepaintAll();

        /// <summary>
        /// BeginUpdate and EndUpdate carry no counter on this side; keep them balanced with
        /// try/finally so an exception between them does not leave the control in whatever state
        /// BeginUpdate put it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(74)]
        public virtual extern void BeginUpdate();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(75)]
        public virtual extern void EndUpdate();

        /// <summary>
        /// Lock and Unlock follow the same rule as the update pair: the pairing is the caller's
        /// duty, since the class holds nothing that could undo an unmatched Lock.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(76)]
        public virtual extern void Lock();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(77)]
        public virtual extern void Unlock();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(79)]
        public virtual extern void ClearAllData();

        /// <summary>
        /// Data is typed object and marshaled as a VARIANT, so a managed array travels inside it as
        /// a SAFEARRAY. For example, XValue 10.0 with new double[] { 1.5, 2.0 } sends a VARIANT
        /// holding a two-element SAFEARRAY of doubles. Which shapes and element types are accepted
        /// is decided by the control.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(80)]
        public virtual extern void AddDataArray([In()] double XValue, [In()] [MarshalAs(UnmanagedType.Struct)] object Data);

        /// <summary>
        /// The double is returned exactly as the control produced it, with no conversion on the
        /// managed side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(81)]
        public virtual extern double GetNow();

        /// <summary>
        /// The file name goes to the control as a BSTR and the control performs the file access
        /// itself. The managed side does no path validation first, and failures reported as
        /// HRESULTs arrive as exceptions.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(82)]
        public virtual extern void SavePropertiesToFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(83)]
        public virtual extern void LoadPropertiesFromFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(84)]
        public virtual extern void SaveDataToFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(85)]
        public virtual extern void LoadDataFromFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// Without an explicit MarshalAs, a bool parameter on a COM interop member marshals as
        /// VARIANT_BOOL, so true crosses as -1 and false as 0.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(88)]
        public virtual extern void LogActivate([In()] bool Append);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(89)]
        public virtual extern void LogDeactivate();

        /// <summary>
        /// Data cursors follow the same add, get, delete and remove-all pattern as the other
        /// collections, using dispatch ids 92, 94, 96 and 103.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(92)]
        [SpecialName()]
        public virtual extern iPlotDataCursorX get_DataCursor([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(94)]
        public virtual extern int AddDataCursor();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(96)]
        public virtual extern void DeleteDataCursor([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(103)]
        public virtual extern void RemoveAllDataCursors();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(9)]
        [SpecialName()]
        public virtual extern iPlotLimitX get_Limit([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(97)]
        public virtual extern int AddLimit();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(98)]
        public virtual extern void DeleteLimit([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(99)]
        public virtual extern void RemoveAllLimits();

        /// <summary>
        /// The export format is chosen by which method is called, since bitmap, metafile and JPEG
        /// each have their own dispatch id; the control does the writing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(100)]
        public virtual extern void SaveImageToBitmap([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(101)]
        public virtual extern void SaveImageToMetaFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// Compression is sent as a raw int and Progressive as a VARIANT_BOOL. No range check
        /// happens on the managed side, so any limit on Compression is applied, if at all, by the
        /// control. GetBytesJPEG takes the same pair but returns a VARIANT instead of writing to
        /// FileName.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(102)]
        public virtual extern void SaveImageToJPEG([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] int Compression, [In()] bool Progressive);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(104)]
        public virtual extern void SaveTranslationsToFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(105)]
        public virtual extern void LoadTranslationsFromFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(106)]
        public virtual extern void RemoveAllTranslations();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(107)]
        public virtual extern void DeleteTranslation([In()] int Index);

        /// <summary>
        /// Both strings cross as BSTRs in the order OriginalString then ReplacementString; swapping
        /// the arguments would register the reverse mapping with no error from the marshaler.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(108)]
        public virtual extern int AddTranslation([In()] [MarshalAs(UnmanagedType.BStr)] string OriginalString, [In()] [MarshalAs(UnmanagedType.BStr)] string ReplacementString);

        /// <summary>
        /// Unlike the Count properties on IiPlotCustomX, TranslationCount is a method, so it is
        /// called with parentheses; each call queries the control afresh.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(109)]
        public virtual extern int TranslationCount();

        /// <summary>
        /// The returned BSTR is copied into a managed string and freed by the marshaler, so the
        /// caller owns an ordinary string, and a null BSTR becomes null.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(110)]
        public virtual extern string GetTranslationOriginalString([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(111)]
        public virtual extern string GetTranslationReplacementString([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(112)]
        [SpecialName()]
        public virtual extern iPlotLabelX get_Labels([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(114)]
        public virtual extern int AddLabel();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(115)]
        public virtual extern void DeleteLabel([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(116)]
        public virtual extern void RemoveAllLabels();

        /// <summary>
        /// The result is a VARIANT converted to object: a SAFEARRAY inside becomes a managed array
        /// and an empty VARIANT becomes null, so test the runtime type before casting.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(4201)]
        public virtual extern object GetBytesJPEG([In()] int Compression, [In()] bool Progressive);

        /// <summary>
        /// The int is returned as the control supplies it; this declaration attaches no meaning or
        /// lifetime to the value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4200)]
        public virtual extern int GetObjectPointer();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(129)]
        public virtual extern void SaveAnnotationsToFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(130)]
        public virtual extern void LoadAnnotationsFromFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// DC is an int passed by value, and nothing in this declaration acquires or releases the
        /// device context, so the caller keeps ownership of it across the call. Transparent crosses
        /// as a VARIANT_BOOL.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4300)]
        public virtual extern void iPaintToDC([In()] int X, [In()] int Y, [In()] bool Transparent, [In()] int DC);

        /// <summary>
        /// The channel accessor uses dispatch id 500 and returns the X-Y specific iXYPlotChannelX
        /// rather than a type shared with other plot accessors.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(500)]
        [SpecialName()]
        public virtual extern iXYPlotChannelX get_Channel([In()] int Index);

        /// <summary>
        /// From here on, each member is an explicit IiPlotCustomX implementation. It is not visible
        /// on the class and is reached only through a cast, as in
        /// ((IiPlotCustomX)plot).DataViewZHorz = 2. Where a public member has the same name, such
        /// as AddXAxis, a call through IiPlotCustomX binds to the explicit one.
        /// </summary>
        extern int IiPlotCustomX.DataViewZHorz {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFunc(((short)(0x400)))]
            get;
            // The In attribute applies to the implicit value parameter of the setter, so the value
            // flows only toward the control.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [TypeLibFunc(((short)(0x400)))]
            set;
        }

        extern int IiPlotCustomX.DataViewZVert {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFunc(((short)(0x400)))]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [TypeLibFunc(((short)(0x400)))]
            set;
        }

        /// <summary>
        /// Reads and writes are not cached: each get crosses into the control, so reading in a
        /// tight loop costs one COM call per read.
        /// </summary>
        extern bool IiPlotCustomX.XYAxesReverse {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        /// <summary>
        /// The four OuterMargin properties are independent ints with separate getters and setters,
        /// so setting several means one COM call each, with no batching on the managed side.
        /// </summary>
        extern int IiPlotCustomX.OuterMarginLeft {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        extern int IiPlotCustomX.OuterMarginTop {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        extern int IiPlotCustomX.OuterMarginRight {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        extern int IiPlotCustomX.OuterMarginBottom {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        /// <summary>
        /// Enum-typed properties such as PrintOrientation marshal as their underlying integer, so a
        /// value cast from an int outside the enum's defined members still reaches the control
        /// unchecked.
        /// </summary>
        extern TxPrinterOrientation IiPlotCustomX.PrintOrientation {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        /// <summary>
        /// The print margins are doubles, unlike the integer outer margins above; values pass as
        /// given with no unit conversion on the managed side.
        /// </summary>
        extern double IiPlotCustomX.PrintMarginLeft {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        extern double IiPlotCustomX.PrintMarginTop {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        extern double IiPlotCustomX.PrintMarginRight {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        extern double IiPlotCustomX.PrintMarginBottom {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        /// <summary>
        /// PrintShowDialog is a bool and so crosses as a VARIANT_BOOL, like the other bool
        /// properties in this block.
        /// </summary>
        extern bool IiPlotCustomX.PrintShowDialog {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        extern int IiPlotCustomX.UpdateFrameRate {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        /// <summary>
        /// For ordinary colors, OLE_COLOR is a 32-bit value in 0x00BBGGRR order, so pure red is
        /// 0x000000FF and pure blue 0x00FF0000. System.Drawing.ColorTranslator.ToOle produces this
        /// layout as an int, which needs a cast to uint before assignment.
        /// </summary>
        [ComAliasName("stdole.OLE_COLOR")]
        extern uint IiPlotCustomX.BackGroundColor {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        extern TxiBevelStyle IiPlotCustomX.BorderStyle {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        extern bool IiPlotCustomX.AutoFrameRate {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        /// <summary>
        /// An IiPlotCustomX reference reaches this explicit AboutBox instead of the public one at
        /// the top of the class; it carries no DispId here, so it follows that interface's own
        /// definition.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.AboutBox();

        /// <summary>
        /// The indexer returns an iPlotAxisX wrapper and has only a getter, so through
        /// IiPlotCustomX an axis can be read as custom[i] but never assigned.
        /// </summary>
        extern iPlotAxisX IiPlotCustomX.this[[In()] int Index] {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// The explicit Disable, Enable, Add and RemoveAll members below duplicate public members
        /// above. Both forms act on the same COM object, and which one runs depends only on the
        /// static type used at the call site.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DisableLayoutManager();

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.EnableLayoutManager();

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DisableAllTracking();

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.EnableAllTracking();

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
        /// The Count properties are read-only and uncached, so a count read before a run of Add or
        /// Delete calls goes stale; read it again after changing the collection.
        /// </summary>
        extern int IiPlotCustomX.XAxisCount {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        extern int IiPlotCustomX.YAxisCount {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        extern int IiPlotCustomX.LegendCount {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        extern int IiPlotCustomX.ToolBarCount {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        extern int IiPlotCustomX.DataViewCount {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        extern int IiPlotCustomX.ChannelCount {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        extern bool IiPlotCustomX.HintsShow {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        /// <summary>
        /// HintsPause and HintsHidePause are plain ints, and their unit and valid range belong to
        /// the control, with no check here.
        /// </summary>
        extern int IiPlotCustomX.HintsPause {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        extern int IiPlotCustomX.HintsHidePause {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteToolBar([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteLegend([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteXAxis([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteYAxis([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteChannel([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteDataView([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.ShowPropertyEditor();

        extern bool IiPlotCustomX.TitleVisible {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        /// <summary>
        /// TitleText crosses as a BSTR both ways: the getter hands back a managed copy the caller
        /// owns, and assigning null sends a null BSTR.
        /// </summary>
        extern string IiPlotCustomX.TitleText {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        extern double IiPlotCustomX.TitleMargin {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        /// <summary>
        /// Font properties accept only stdole.IFontDisp, so a System.Drawing.Font must be converted
        /// to that interface before assignment; the getter returns a wrapper around the control's
        /// font object.
        /// </summary>
        [ComAliasName("stdole.IFontDisp")]
        extern stdole.IFontDisp IiPlotCustomX.TitleFont {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [return: ComAliasName("stdole.IFontDisp")]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.Interface)]
            [param: ComAliasName("stdole.IFontDisp")]
            set;
        }

        [ComAliasName("stdole.OLE_COLOR")]
        extern uint IiPlotCustomX.TitleFontColor {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.RemoveAllAnnotations();

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteAnnotation([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.AddAnnotation();

        extern int IiPlotCustomX.AnnotationCount {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.GetChannelIndexByName([In()] [MarshalAs(UnmanagedType.BStr)] string Value);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.GetXAxisIndexByName([In()] [MarshalAs(UnmanagedType.BStr)] string Value);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.GetYAxisIndexByName([In()] [MarshalAs(UnmanagedType.BStr)] string Value);

        extern bool IiPlotCustomX.UserCanEditObjects {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.PrintChart();

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.CopyToClipBoard();

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.Save();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [return: ComAliasName("stdole.IPictureDisp")]
        extern stdole.IPictureDisp IiPlotCustomX.GetSnapShotPicture();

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

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.AddDataArray([In()] double XValue, [In()] [MarshalAs(UnmanagedType.Struct)] object Data);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern double IiPlotCustomX.GetNow();

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.SavePropertiesToFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.LoadPropertiesFromFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.SaveDataToFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.LoadDataFromFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// LogFileName and LogBufferSize exist only on IiPlotCustomX, while LogActivate and
        /// LogDeactivate also have public forms, so logging can be toggled without a cast but
        /// configured only with one.
        /// </summary>
        extern string IiPlotCustomX.LogFileName {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        extern int IiPlotCustomX.LogBufferSize {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.LogActivate([In()] bool Append);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.LogDeactivate();

        /// <summary>
        /// LoggingActive has only a getter, and its value is read from the control on each access.
        /// </summary>
        extern bool IiPlotCustomX.LoggingActive {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// ComponentHandle is a read-only int returned as the control supplies it; this class
        /// attaches no lifetime to it.
        /// </summary>
        extern int IiPlotCustomX.ComponentHandle {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        extern int IiPlotCustomX.DataCursorCount {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.AddDataCursor();

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteDataCursor([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.RemoveAllDataCursors();

        extern int IiPlotCustomX.LimitCount {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.AddLimit();

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteLimit([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.RemoveAllLimits();

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.SaveImageToBitmap([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.SaveImageToMetaFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.SaveImageToJPEG([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] int Compression, [In()] bool Progressive);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.SaveTranslationsToFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.LoadTranslationsFromFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.RemoveAllTranslations();

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteTranslation([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.AddTranslation([In()] [MarshalAs(UnmanagedType.BStr)] string OriginalString, [In()] [MarshalAs(UnmanagedType.BStr)] string ReplacementString);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.TranslationCount();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string IiPlotCustomX.GetTranslationOriginalString([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string IiPlotCustomX.GetTranslationReplacementString([In()] int Index);

        extern int IiPlotCustomX.LabelCount {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.AddLabel();

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.DeleteLabel([In()] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.RemoveAllLabels();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        extern object IiPlotCustomX.GetBytesJPEG([In()] int Compression, [In()] bool Progressive);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IiPlotCustomX.GetObjectPointer();

        extern bool IiPlotCustomX.OptionSaveAllProperties {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        /// <summary>
        /// HintsFont follows the same IFontDisp rule as TitleFont, and HintsFontColor the same
        /// OLE_COLOR layout as BackGroundColor.
        /// </summary>
        [ComAliasName("stdole.IFontDisp")]
        extern stdole.IFontDisp IiPlotCustomX.HintsFont {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [return: ComAliasName("stdole.IFontDisp")]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.Interface)]
            [param: ComAliasName("stdole.IFontDisp")]
            set;
        }

        [ComAliasName("stdole.OLE_COLOR")]
        extern uint IiPlotCustomX.HintsFontColor {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        /// <summary>
        /// The AnnotationDefault properties are separate COM calls, so setting font, colors, brush
        /// and pen together costs one round trip each.
        /// </summary>
        [ComAliasName("stdole.IFontDisp")]
        extern stdole.IFontDisp IiPlotCustomX.AnnotationDefaultFont {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [return: ComAliasName("stdole.IFontDisp")]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.Interface)]
            [param: ComAliasName("stdole.IFontDisp")]
            set;
        }

        [ComAliasName("stdole.OLE_COLOR")]
        extern uint IiPlotCustomX.AnnotationDefaultFontColor {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        /// <summary>
        /// TxBrushStyle and TxPenStyle values pass as their underlying integers, like the other
        /// enum properties, with no check on the managed side.
        /// </summary>
        extern TxBrushStyle IiPlotCustomX.AnnotationDefaultBrushStlye {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        [ComAliasName("stdole.OLE_COLOR")]
        extern uint IiPlotCustomX.AnnotationDefaultBrushColor {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        extern TxPenStyle IiPlotCustomX.AnnotationDefaultPenStlye {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        [ComAliasName("stdole.OLE_COLOR")]
        extern uint IiPlotCustomX.AnnotationDefaultPenColor {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: ComAliasName("stdole.OLE_COLOR")]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        extern int IiPlotCustomX.AnnotationDefaultPenWidth {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        /// <summary>
        /// Width and Height exist only as explicit IiPlotCustomX members; the class has no public
        /// Width or Height, so sizing through this type needs the cast.
        /// </summary>
        extern int IiPlotCustomX.Width {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        extern int IiPlotCustomX.Height {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        extern bool IiPlotCustomX.UserCanAddRemoveChannels {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.SaveAnnotationsToFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.LoadAnnotationsFromFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// This is the same call as the public iPaintToDC; through an IiPlotCustomX reference, this
        /// explicit form is the one bound.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IiPlotCustomX.iPaintToDC([In()] int X, [In()] int Y, [In()] bool Transparent, [In()] int DC);

        /// <summary>
        /// Visible and Enabled are reachable only through IiPlotCustomX, and each read or write is
        /// a separate call into the control.
        /// </summary>
        extern bool IiPlotCustomX.Visible {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        extern bool IiPlotCustomX.Enabled {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        extern TxiPlotFormStyle IiPlotCustomX.EditorFormStyle {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        /// <summary>
        /// CopyToClipBoardFormat takes a TxiPlotExportFormat value and can be set only through
        /// IiPlotCustomX, while CopyToClipBoard itself is also public.
        /// </summary>
        extern TxiPlotExportFormat IiPlotCustomX.CopyToClipBoardFormat {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        /// <summary>
        /// PrintDocumentName marshals as a BSTR in both directions, like TitleText.
        /// </summary>
        extern string IiPlotCustomX.PrintDocumentName {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// Like the other members of this block, ClipAnnotationsToAxes has a getter and an
        /// In-marked setter with no managed state behind them.
        /// </summary>
        extern bool IiPlotCustomX.ClipAnnotationsToAxes {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
    }
}
