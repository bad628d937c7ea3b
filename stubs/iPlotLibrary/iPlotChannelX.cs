// Declaration of the ActiveX plot library's channel interface iPlotChannelX, which the interop code 006 lacks.
// Its members are the ones 015 Graph calls.
namespace iPlotLibrary
{
    public interface iPlotChannelX
    {
        string Name { get; set; }
        uint Color { get; set; }
        TxiPlotLineStyle TraceLineStyle { get; set; }
        bool Visible { get; set; }
        bool VisibleInLegend { get; set; }
        bool Enabled { get; set; }
        bool PopupEnabled { get; set; }
        int Count { get; }
        int AddXY(double X, double Y);
        void AddXNull(double X);
        void AddXYArrays(object XData, object YData);
        void Clear();
        bool DataNull(int Index);
        double GetYMin();
        double GetYMax();
        double RunningYMin { get; }
        double RunningYMax { get; }
    }
}
