// Declaration of the ActiveX plot library's event delegate IiPlotXEvents_OnXAxisCustomizeLabelEventHandler, which the interop code 006 lacks.
namespace iPlotLibrary
{
    public delegate void IiPlotXEvents_OnXAxisCustomizeLabelEventHandler(int a, double b, ref string c);
}
