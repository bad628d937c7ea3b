// Declaration of the ActiveX plot library's custom interface IiPlotCustomX, which the interop code 006 lacks.
// Its members are the ones iPlotXClass and iXYPlotXClass implement explicitly.
namespace iPlotLibrary
{
    using System.Runtime.InteropServices;
    using stdole;

    public interface IiPlotCustomX
    {
        int DataViewZHorz { get; set; }
        int DataViewZVert { get; set; }
        bool XYAxesReverse { get; set; }
        int OuterMarginLeft { get; set; }
        int OuterMarginTop { get; set; }
        int OuterMarginRight { get; set; }
        int OuterMarginBottom { get; set; }
        TxPrinterOrientation PrintOrientation { get; set; }
        double PrintMarginLeft { get; set; }
        double PrintMarginTop { get; set; }
        double PrintMarginRight { get; set; }
        double PrintMarginBottom { get; set; }
        bool PrintShowDialog { get; set; }
        int UpdateFrameRate { get; set; }
        uint BackGroundColor { get; set; }
        TxiBevelStyle BorderStyle { get; set; }
        bool AutoFrameRate { get; set; }
        void AboutBox();
        iPlotAxisX this[int Index] { get; }
        void DisableLayoutManager();
        void EnableLayoutManager();
        void DisableAllTracking();
        void EnableAllTracking();
        int AddXAxis();
        int AddYAxis();
        int AddLegend();
        int AddToolBar();
        int AddDataView();
        int AddChannel();
        void RemoveAllXAxes();
        void RemoveAllYAxes();
        void RemoveAllLegends();
        void RemoveAllToolBars();
        void RemoveAllDataViews();
        void RemoveAllChannels();
        int XAxisCount { get; }
        int YAxisCount { get; }
        int LegendCount { get; }
        int ToolBarCount { get; }
        int DataViewCount { get; }
        int ChannelCount { get; }
        bool HintsShow { get; set; }
        int HintsPause { get; set; }
        int HintsHidePause { get; set; }
        void DeleteToolBar(int Index);
        void DeleteLegend(int Index);
        void DeleteXAxis(int Index);
        void DeleteYAxis(int Index);
        void DeleteChannel(int Index);
        void DeleteDataView(int Index);
        void ShowPropertyEditor();
        bool TitleVisible { get; set; }
        string TitleText { get; set; }
        double TitleMargin { get; set; }
        IFontDisp TitleFont { get; set; }
        uint TitleFontColor { get; set; }
        void RemoveAllAnnotations();
        void DeleteAnnotation(int Index);
        int AddAnnotation();
        int AnnotationCount { get; }
        int GetChannelIndexByName([MarshalAs(UnmanagedType.BStr), In] string Value);
        int GetXAxisIndexByName([MarshalAs(UnmanagedType.BStr), In] string Value);
        int GetYAxisIndexByName([MarshalAs(UnmanagedType.BStr), In] string Value);
        bool UserCanEditObjects { get; set; }
        void PrintChart();
        void CopyToClipBoard();
        void Save();
        IPictureDisp GetSnapShotPicture();
        void RepaintAll();
        void BeginUpdate();
        void EndUpdate();
        void Lock();
        void Unlock();
        void ClearAllData();
        void AddDataArray(double XValue, [MarshalAs(UnmanagedType.Struct), In] object Data);
        double GetNow();
        void SavePropertiesToFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        void LoadPropertiesFromFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        void SaveDataToFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        void LoadDataFromFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        string LogFileName { get; set; }
        int LogBufferSize { get; set; }
        void LogActivate(bool Append);
        void LogDeactivate();
        bool LoggingActive { get; }
        int ComponentHandle { get; }
        int DataCursorCount { get; }
        int AddDataCursor();
        void DeleteDataCursor(int Index);
        void RemoveAllDataCursors();
        int LimitCount { get; }
        int AddLimit();
        void DeleteLimit(int Index);
        void RemoveAllLimits();
        void SaveImageToBitmap([MarshalAs(UnmanagedType.BStr), In] string FileName);
        void SaveImageToMetaFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        void SaveImageToJPEG([MarshalAs(UnmanagedType.BStr), In] string FileName, int Compression, bool Progressive);
        void SaveTranslationsToFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        void LoadTranslationsFromFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        void RemoveAllTranslations();
        void DeleteTranslation(int Index);
        int AddTranslation([MarshalAs(UnmanagedType.BStr), In] string OriginalString, [MarshalAs(UnmanagedType.BStr), In] string ReplacementString);
        int TranslationCount();
        string GetTranslationOriginalString(int Index);
        string GetTranslationReplacementString(int Index);
        int LabelCount { get; }
        int AddLabel();
        void DeleteLabel(int Index);
        void RemoveAllLabels();
        object GetBytesJPEG(int Compression, bool Progressive);
        int GetObjectPointer();
        bool OptionSaveAllProperties { get; set; }
        IFontDisp HintsFont { get; set; }
        uint HintsFontColor { get; set; }
        IFontDisp AnnotationDefaultFont { get; set; }
        uint AnnotationDefaultFontColor { get; set; }
        TxBrushStyle AnnotationDefaultBrushStlye { get; set; }
        uint AnnotationDefaultBrushColor { get; set; }
        TxPenStyle AnnotationDefaultPenStlye { get; set; }
        uint AnnotationDefaultPenColor { get; set; }
        int AnnotationDefaultPenWidth { get; set; }
        int Width { get; set; }
        int Height { get; set; }
        bool UserCanAddRemoveChannels { get; set; }
        void SaveAnnotationsToFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        void LoadAnnotationsFromFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        void iPaintToDC(int X, int Y, bool Transparent, int DC);
        bool Visible { get; set; }
        bool Enabled { get; set; }
        TxiPlotFormStyle EditorFormStyle { get; set; }
        TxiPlotExportFormat CopyToClipBoardFormat { get; set; }
        string PrintDocumentName { get; set; }
        bool ClipAnnotationsToAxes { get; set; }
    }
}
