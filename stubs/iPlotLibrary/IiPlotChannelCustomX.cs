// Declaration of the ActiveX plot library's custom channel interface IiPlotChannelCustomX, which the interop code 006 lacks.
// Its members are the ones iXYPlotChannelXClass implements explicitly.
namespace iPlotLibrary
{
    using System.Runtime.InteropServices;

    public interface IiPlotChannelCustomX
    {
        string Name { get; set; }
        bool Visible { get; set; }
        string TitleText { get; set; }
        uint Color { get; set; }
        bool VisibleInLegend { get; set; }
        int RingBufferSize { get; set; }
        bool TraceVisible { get; set; }
        TxiPlotLineStyle TraceLineStyle { get; set; }
        int TraceLineWidth { get; set; }
        bool MarkersVisible { get; set; }
        int MarkersSize { get; set; }
        TxiPlotMarkerStyle MarkersStyle { get; set; }
        uint MarkersPenColor { get; set; }
        bool MarkersPenUseChannelColor { get; set; }
        TxPenStyle MarkersPenStyle { get; set; }
        int MarkersPenWidth { get; set; }
        uint MarkersBrushColor { get; set; }
        bool MarkersBrushUseChannelColor { get; set; }
        TxBrushStyle MarkersBrushStyle { get; set; }
        string XAxisName { get; set; }
        string YAxisName { get; set; }
        bool XAxisTrackingEnabled { get; set; }
        bool YAxisTrackingEnabled { get; set; }
        int Count { get; set; }
        double this[int Index] { get; set; }
        int AddXY(double X, double Y);
        void Clear();
        void SavePropertiesToFile([MarshalAs(UnmanagedType.BStr)] string FileName);
        void LoadPropertiesFromFile([MarshalAs(UnmanagedType.BStr)] string FileName);
        void SaveDataToFile([MarshalAs(UnmanagedType.BStr)] string FileName);
        void LoadDataFromFile([MarshalAs(UnmanagedType.BStr)] string FileName, bool ClearPreviousData);
        void LogActivate(bool Append);
        void LogDeactivate();
        string LogFileName { get; set; }
        int LogBufferSize { get; set; }
        bool LoggingActive { get; }
        double GetXMin();
        double GetXMax();
        double GetXMean();
        double GetYMin();
        double GetYMax();
        double GetYMean();
        bool MarkersAllowIndividual { get; set; }
        bool Enabled { get; set; }
        bool PopupEnabled { get; set; }
        void AddXYArrays([MarshalAs(UnmanagedType.Struct)] object XData, [MarshalAs(UnmanagedType.Struct)] object YData);
        object Tag { get; set; }
        double RunningYMin { get; }
        double RunningYMax { get; }
        double RunningYMean { get; }
        string OPCComputerName { get; set; }
        string OPCServerName { get; set; }
        string OPCItemName { get; set; }
        int OPCUpdateRate { get; set; }
        bool OPCAutoConnect { get; set; }
        void OPCActivate();
        void OPCDeactivate();
        int DrawStartIndex { get; }
        int DrawStopIndex { get; }
        int MarkersTurnOffLimit { get; set; }
        void DeletePoints(int Size);
        TxiPlotDataStyle DataStyle { get; set; }
        int DataPointSize { get; }
        int MaxDataPoints { get; }
        int Capacity { get; }
        int MemoryUsed { get; }
        void AddXYArray([MarshalAs(UnmanagedType.Struct)] object Data);
    }
}
