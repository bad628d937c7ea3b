// Declaration of the ActiveX plot library's annotation interface iPlotAnnotationX, which the interop code 006 lacks.
// Its members are the ones 015 Graph calls.
namespace iPlotLibrary
{
    public interface iPlotAnnotationX : IiPlotAnnotationX, IiPlotAnnotationEvents_Event
    {
        TxiPlotReferenceType Reference { get; set; }
        string ChannelName { get; set; }
        TxiPlotAnnotationStyle Style { get; set; }
        uint PenColor { get; set; }
        TxPenStyle PenStyle { get; set; }
        int PenWidth { get; set; }
        uint FontColor { get; set; }
        double X { get; set; }
        double Y { get; set; }
        bool Visible { get; set; }
    }
}
