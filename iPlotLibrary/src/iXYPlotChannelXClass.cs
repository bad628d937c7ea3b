/*
 * Declares the managed face of a COM coclass for an XY plot channel: every member is extern with
 * InternalCall, so the class holds no managed state and the runtime forwards each call to the
 * native object created from the CLSID in the Guid attribute. Callers reach the component in two
 * ways. The public members cover per-point values and flags, adding points singly or in arrays,
 * clearing and deleting points, file load and save, logging, X and Y statistics and the OPC
 * switches. A reference typed as IiPlotChannelCustomX reaches its explicitly implemented members,
 * which add the channel's appearance, axis, logging, buffer and OPC properties. Strings cross as
 * BSTRs, object parameters as VARIANTs, and colors as uint values tagged with the OLE_COLOR alias.
 */
namespace iPlotLibrary
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The Guid is the CLSID used when this class is created with new. FCanCreate marks the coclass
    /// as creatable, ClassInterfaceType.None exposes no extra class interface beyond those listed,
    /// and ComSourceInterfaces names the outgoing event interface as a null-separated list that
    /// ends in a double null. ComImport makes the runtime treat the type as a wrapper over an
    /// existing COM class, which is why no member has a body.
    /// </summary>
    [GuidAttribute("B7A30DF8-3A76-47E5-9225-D1B6B8A425A7")]
    [ComSourceInterfacesAttribute("iPlotLibrary.IiXYPlotChannelXEvents\0\0")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [ComImportAttribute()]
    public class iXYPlotChannelXClass : IiXYPlotChannelX, iXYPlotChannelX, IiXYPlotChannelXEvents_Event, IiPlotChannelCustomX {
        
        /// <summary>
        /// DataY is an indexed property in the type library, and C# cannot declare a named indexed
        /// property, so it surfaces as a get_/set_ method pair marked SpecialName that shares
        /// DispId 31. Late-bound callers use that single DispId for both reading and writing, and
        /// the invoke kind picks the accessor, so the two numbers have to stay equal.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [SpecialNameAttribute()]
        [DispIdAttribute(31)]
        public virtual extern double get_DataY([InAttribute()] int Index);

        /// <summary>
        /// Value comes after Index, matching the COM convention that a property put passes the new
        /// value as its last argument.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [SpecialNameAttribute()]
        [DispIdAttribute(31)]
        public virtual extern void set_DataY([InAttribute()] int Index, [InAttribute()] double Value);

        /// <summary>
        /// Same get_/set_ pairing as DataY, under DispId 32; the flag is read and written per point
        /// through the Index argument.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [SpecialNameAttribute()]
        [DispIdAttribute(32)]
        public virtual extern bool get_DataNull([InAttribute()] int Index);

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [SpecialNameAttribute()]
        [DispIdAttribute(32)]
        public virtual extern void set_DataNull([InAttribute()] int Index, [InAttribute()] bool Value);

        /// <summary>
        /// AddXY has a twin declared further down as an explicit IiPlotChannelCustomX member. Both
        /// forward to the native object, and which one C# binds depends only on whether the caller
        /// holds the class type or the interface type. The returned int is passed back from the
        /// component unchanged.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(34)]
        public virtual extern int AddXY([InAttribute()] double X, [InAttribute()] double Y);

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(35)]
        public virtual extern void Clear();

        /// <summary>
        /// File names cross as BSTRs; the In attribute marshals the string into the call only, so
        /// nothing is copied back into the managed string.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(42)]
        public virtual extern void SavePropertiesToFile([InAttribute()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(43)]
        public virtual extern void LoadPropertiesFromFile([InAttribute()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(44)]
        public virtual extern void SaveDataToFile([InAttribute()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// ClearPreviousData is a plain bool with no default on the managed side, so each caller
        /// must supply it.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(45)]
        public virtual extern void LoadDataFromFile([InAttribute()] [MarshalAs(UnmanagedType.BStr)] string FileName, [InAttribute()] bool ClearPreviousData);

        /// <summary>
        /// LogActivate and LogDeactivate are public, but LogFileName, LogBufferSize and
        /// LoggingActive exist only as explicit IiPlotChannelCustomX members, so a caller holding
        /// the class type must cast to set the file or to read whether logging is on.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(50)]
        public virtual extern void LogActivate([InAttribute()] bool Append);

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(51)]
        public virtual extern void LogDeactivate();

        /// <summary>
        /// The six Get...Min, Max and Mean methods take no arguments and return doubles computed by
        /// the component; their DispIds 55 to 60 follow the same X-then-Y order as the
        /// declarations.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(55)]
        public virtual extern double GetXMin();

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(56)]
        public virtual extern double GetXMax();

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(57)]
        public virtual extern double GetXMean();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(58)]
        public virtual extern double GetYMin();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(59)]
        public virtual extern double GetYMax();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(60)]
        public virtual extern double GetYMean();
        
        /// <summary>
        /// DataMarkerShow and DataMarkerStyle are per-point indexed properties split, like DataY,
        /// into SpecialName get_/set_ pairs, with DispId 61 for one pair and 62 for the other.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [SpecialNameAttribute()]
        [DispIdAttribute(61)]
        public virtual extern bool get_DataMarkerShow([InAttribute()] int Index);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [SpecialNameAttribute()]
        [DispIdAttribute(61)]
        public virtual extern void set_DataMarkerShow([InAttribute()] int Index, [InAttribute()] bool Value);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [SpecialNameAttribute()]
        [DispIdAttribute(62)]
        public virtual extern TxiPlotMarkerStyle get_DataMarkerStyle([InAttribute()] int Index);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [SpecialNameAttribute()]
        [DispIdAttribute(62)]
        public virtual extern void set_DataMarkerStyle([InAttribute()] int Index, [InAttribute()] TxiPlotMarkerStyle Value);
        
        /// <summary>
        /// XData and YData are typed object and marshalled as VARIANTs, so the managed side checks
        /// neither their element type nor their length nor that the two match; whatever is passed
        /// reaches the component as given.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(66)]
        public virtual extern void AddXYArrays([InAttribute()] [MarshalAs(UnmanagedType.Struct)] object XData, [InAttribute()] [MarshalAs(UnmanagedType.Struct)] object YData);
        
        /// <summary>
        /// DataEmpty follows the same get_/set_ pattern under DispId 70 and is a separate per-point
        /// flag from DataNull at DispId 32.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [SpecialNameAttribute()]
        [DispIdAttribute(70)]
        public virtual extern bool get_DataEmpty([InAttribute()] int Index);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [SpecialNameAttribute()]
        [DispIdAttribute(70)]
        public virtual extern void set_DataEmpty([InAttribute()] int Index, [InAttribute()] bool Value);
        
        /// <summary>
        /// OPCComputerName, OPCServerName, OPCItemName, OPCUpdateRate and OPCAutoConnect exist only
        /// as explicit IiPlotChannelCustomX members, so code holding the class type must cast to
        /// that interface to set them, while OPCActivate and OPCDeactivate can be called directly.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(82)]
        public virtual extern void OPCActivate();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(83)]
        public virtual extern void OPCDeactivate();
        
        /// <summary>
        /// Size is an int passed unchanged; nothing on the managed side compares it with Count, so
        /// zero, negative or oversize values reach the component as given.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(97)]
        public virtual extern void DeletePoints([InAttribute()] int Size);

        /// <summary>
        /// AddXYArray takes a single VARIANT, unlike the separate X and Y VARIANTs of AddXYArrays
        /// at DispId 66; both forms appear on the public surface and again on the interface.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(103)]
        public virtual extern void AddXYArray([InAttribute()] [MarshalAs(UnmanagedType.Struct)] object Data);
        
        /// <summary>
        /// AddNull and AddEmpty carry DispIds 24 and 25, lower than the public methods above them.
        /// Late-bound callers go by these numbers and not by declaration order, so moving the
        /// declarations changes nothing for them.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(24)]
        public virtual extern int AddNull();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispIdAttribute(25)]
        public virtual extern int AddEmpty();

        /// <summary>
        /// From here on, members are explicit implementations of IiPlotChannelCustomX: they have no
        /// access modifier and can be called only through a reference typed as that interface. Each
        /// property is declared extern and puts InternalCall on each accessor, because the
        /// accessors are the methods the runtime forwards. The BStr attributes on the return value
        /// and the parameter make Name cross as a BSTR in both directions.
        /// </summary>
        extern string iPlotLibrary.IiPlotChannelCustomX.Name {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        extern bool iPlotLibrary.IiPlotChannelCustomX.Visible {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        extern string iPlotLibrary.IiPlotChannelCustomX.TitleText {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// Color is a uint carrying the stdole.OLE_COLOR alias on the property, its return and its
        /// parameter. This keeps the OLE_COLOR type visible in the metadata while the value crosses
        /// as a plain 32-bit integer; converting to or from a managed color is left to the caller.
        /// </summary>
        [ComAliasNameAttribute("stdole.OLE_COLOR")]
        extern uint iPlotLibrary.IiPlotChannelCustomX.Color {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: ComAliasNameAttribute("stdole.OLE_COLOR")]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: ComAliasNameAttribute("stdole.OLE_COLOR")]
            set;
        }
        
        extern bool iPlotLibrary.IiPlotChannelCustomX.VisibleInLegend {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// RingBufferSize is a read/write int with no validation on the managed side, so zero,
        /// negative or very large values reach the component unchanged.
        /// </summary>
        extern int iPlotLibrary.IiPlotChannelCustomX.RingBufferSize {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        extern bool iPlotLibrary.IiPlotChannelCustomX.TraceVisible {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        extern TxiPlotLineStyle iPlotLibrary.IiPlotChannelCustomX.TraceLineStyle {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        extern int iPlotLibrary.IiPlotChannelCustomX.TraceLineWidth {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        extern bool iPlotLibrary.IiPlotChannelCustomX.MarkersVisible {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        extern int iPlotLibrary.IiPlotChannelCustomX.MarkersSize {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        extern TxiPlotMarkerStyle iPlotLibrary.IiPlotChannelCustomX.MarkersStyle {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// MarkersPenColor, and MarkersBrushColor further down, use the same OLE_COLOR uint
        /// convention as Color. The matching ...UseChannelColor booleans are separate properties,
        /// and the managed side does not combine them with the color values.
        /// </summary>
        [ComAliasNameAttribute("stdole.OLE_COLOR")]
        extern uint iPlotLibrary.IiPlotChannelCustomX.MarkersPenColor {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: ComAliasNameAttribute("stdole.OLE_COLOR")]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: ComAliasNameAttribute("stdole.OLE_COLOR")]
            set;
        }
        
        extern bool iPlotLibrary.IiPlotChannelCustomX.MarkersPenUseChannelColor {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        extern TxPenStyle iPlotLibrary.IiPlotChannelCustomX.MarkersPenStyle {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        extern int iPlotLibrary.IiPlotChannelCustomX.MarkersPenWidth {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        [ComAliasNameAttribute("stdole.OLE_COLOR")]
        extern uint iPlotLibrary.IiPlotChannelCustomX.MarkersBrushColor {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: ComAliasNameAttribute("stdole.OLE_COLOR")]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: ComAliasNameAttribute("stdole.OLE_COLOR")]
            set;
        }
        
        extern bool iPlotLibrary.IiPlotChannelCustomX.MarkersBrushUseChannelColor {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        extern TxBrushStyle iPlotLibrary.IiPlotChannelCustomX.MarkersBrushStyle {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// XAxisName and YAxisName are BSTR strings like Name; nothing here checks them against the
        /// axes that exist on the plot.
        /// </summary>
        extern string iPlotLibrary.IiPlotChannelCustomX.XAxisName {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        extern string iPlotLibrary.IiPlotChannelCustomX.YAxisName {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        extern bool iPlotLibrary.IiPlotChannelCustomX.XAxisTrackingEnabled {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        extern bool iPlotLibrary.IiPlotChannelCustomX.YAxisTrackingEnabled {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// Count has both a getter and a setter, unlike the get-only size members near the end;
        /// assigning it is a direct call into the component with no managed check.
        /// </summary>
        extern int iPlotLibrary.IiPlotChannelCustomX.Count {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// The interface indexer is reachable only as ((IiPlotChannelCustomX)channel)[i]; the class
        /// declares no public indexer, so code holding the class type uses the get_/set_ methods
        /// above for per-point access.
        /// </summary>
        extern double iPlotLibrary.IiPlotChannelCustomX.this[[InAttribute()] int Index] {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// These explicit versions of AddXY, Clear and the file methods match the public ones above
        /// in signature, but each is its own extern declaration with its own marshalling
        /// attributes, so an edit to one does not carry over to the other.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern int iPlotLibrary.IiPlotChannelCustomX.AddXY([InAttribute()] double X, [InAttribute()] double Y);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern void iPlotLibrary.IiPlotChannelCustomX.Clear();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern void iPlotLibrary.IiPlotChannelCustomX.SavePropertiesToFile([InAttribute()] [MarshalAs(UnmanagedType.BStr)] string FileName);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern void iPlotLibrary.IiPlotChannelCustomX.LoadPropertiesFromFile([InAttribute()] [MarshalAs(UnmanagedType.BStr)] string FileName);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern void iPlotLibrary.IiPlotChannelCustomX.SaveDataToFile([InAttribute()] [MarshalAs(UnmanagedType.BStr)] string FileName);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern void iPlotLibrary.IiPlotChannelCustomX.LoadDataFromFile([InAttribute()] [MarshalAs(UnmanagedType.BStr)] string FileName, [InAttribute()] bool ClearPreviousData);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern void iPlotLibrary.IiPlotChannelCustomX.LogActivate([InAttribute()] bool Append);

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern void iPlotLibrary.IiPlotChannelCustomX.LogDeactivate();

        /// <summary>
        /// LogFileName and LogBufferSize are read/write, while LoggingActive below has only a
        /// getter, so assigning it does not compile.
        /// </summary>
        extern string iPlotLibrary.IiPlotChannelCustomX.LogFileName {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        extern int iPlotLibrary.IiPlotChannelCustomX.LogBufferSize {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        extern bool iPlotLibrary.IiPlotChannelCustomX.LoggingActive {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// The explicit statistics methods mirror the public GetXMin through GetYMean, but unlike
        /// those they carry no DispId attribute here.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern double iPlotLibrary.IiPlotChannelCustomX.GetXMin();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern double iPlotLibrary.IiPlotChannelCustomX.GetXMax();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern double iPlotLibrary.IiPlotChannelCustomX.GetXMean();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern double iPlotLibrary.IiPlotChannelCustomX.GetYMin();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern double iPlotLibrary.IiPlotChannelCustomX.GetYMax();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern double iPlotLibrary.IiPlotChannelCustomX.GetYMean();
 
        /// <summary>
        /// MarkersAllowIndividual, Enabled and PopupEnabled are plain bools forwarded as given,
        /// with no managed logic between them.
        /// </summary>
        extern bool iPlotLibrary.IiPlotChannelCustomX.MarkersAllowIndividual {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        extern bool iPlotLibrary.IiPlotChannelCustomX.Enabled {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        extern bool iPlotLibrary.IiPlotChannelCustomX.PopupEnabled {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// The explicit AddXYArrays repeats the public signature, with both arrays marshalled as
        /// VARIANTs and no managed check that they match.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern void iPlotLibrary.IiPlotChannelCustomX.AddXYArrays([InAttribute()] [MarshalAs(UnmanagedType.Struct)] object XData, [InAttribute()] [MarshalAs(UnmanagedType.Struct)] object YData);
        
        /// <summary>
        /// Tag is an object marshalled as a VARIANT in both directions, so only values that convert
        /// to a VARIANT can be stored, and reading it returns the component's value converted back
        /// to a managed object.
        /// </summary>
        extern object iPlotLibrary.IiPlotChannelCustomX.Tag {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Struct)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.Struct)]
            set;
        }
        
        /// <summary>
        /// RunningYMin, RunningYMax and RunningYMean are get-only doubles, separate from the
        /// GetYMin, GetYMax and GetYMean methods; assigning them does not compile.
        /// </summary>
        extern double iPlotLibrary.IiPlotChannelCustomX.RunningYMin {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        extern double iPlotLibrary.IiPlotChannelCustomX.RunningYMax {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        extern double iPlotLibrary.IiPlotChannelCustomX.RunningYMean {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        extern string iPlotLibrary.IiPlotChannelCustomX.OPCComputerName {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        extern string iPlotLibrary.IiPlotChannelCustomX.OPCServerName {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        extern string iPlotLibrary.IiPlotChannelCustomX.OPCItemName {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// OPCUpdateRate is a raw int; the managed side enforces no unit or range on it.
        /// </summary>
        extern int iPlotLibrary.IiPlotChannelCustomX.OPCUpdateRate {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        extern bool iPlotLibrary.IiPlotChannelCustomX.OPCAutoConnect {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// These explicit OPCActivate and OPCDeactivate twins of the public methods take no
        /// arguments and are called the same way.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern void iPlotLibrary.IiPlotChannelCustomX.OPCActivate();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern void iPlotLibrary.IiPlotChannelCustomX.OPCDeactivate();
        
        /// <summary>
        /// DrawStartIndex and DrawStopIndex are get-only ints read from the component; they cannot
        /// be set through this wrapper.
        /// </summary>
        extern int iPlotLibrary.IiPlotChannelCustomX.DrawStartIndex {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        extern int iPlotLibrary.IiPlotChannelCustomX.DrawStopIndex {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// MarkersTurnOffLimit is a read/write int passed through without a range check.
        /// </summary>
        extern int iPlotLibrary.IiPlotChannelCustomX.MarkersTurnOffLimit {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// The explicit DeletePoints takes the same unchecked Size argument as the public version.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern void iPlotLibrary.IiPlotChannelCustomX.DeletePoints([InAttribute()] int Size);
        
        /// <summary>
        /// DataStyle is a read/write TxiPlotDataStyle enum value, unlike the get-only
        /// DataPointSize, MaxDataPoints, Capacity and MemoryUsed that follow it.
        /// </summary>
        extern TxiPlotDataStyle iPlotLibrary.IiPlotChannelCustomX.DataStyle {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        extern int iPlotLibrary.IiPlotChannelCustomX.DataPointSize {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        extern int iPlotLibrary.IiPlotChannelCustomX.MaxDataPoints {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Capacity and MemoryUsed come back as 32-bit ints, so the managed side cannot show a
        /// value above int.MaxValue.
        /// </summary>
        extern int iPlotLibrary.IiPlotChannelCustomX.Capacity {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }

        extern int iPlotLibrary.IiPlotChannelCustomX.MemoryUsed {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// The explicit AddXYArray closes the interface with the same single VARIANT argument as
        /// the public version at DispId 103.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        extern void iPlotLibrary.IiPlotChannelCustomX.AddXYArray([InAttribute()] [MarshalAs(UnmanagedType.Struct)] object Data);
    }
}
