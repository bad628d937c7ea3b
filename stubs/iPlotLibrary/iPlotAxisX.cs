// Declaration of the ActiveX plot library's axis interface iPlotAxisX, which the interop code 006 lacks.
// Its members are the ones 015 Graph calls.
namespace iPlotLibrary
{
    public interface iPlotAxisX : IiPlotAxisX, IiPlotAxisXEvents_Event
    {
        double Min { get; set; }
        double Max { get; }
        double Span { get; set; }
        bool TrackingEnabled { get; set; }
        TxiPlotTrackingStyle TrackingStyle { get; set; }
        double ScrollMin { get; set; }
        double ScrollMax { get; set; }
        bool ScrollMinMaxEnabled { get; set; }
        string Title { get; set; }
        double DesiredIncrement { get; set; }
        double DesiredStart { get; set; }
        int LabelSeparation { get; set; }
        bool Enabled { get; set; }
        double PercentToPosition(double Value);
    }
}
