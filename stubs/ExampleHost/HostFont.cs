// Example host: the report's font (stdole.StdFont, whose class can't be made here) as the report's
// printers set it: name, size in points, bold, italic.
using System.Drawing;

namespace ExampleHost
{
    public class HostFont : stdole.StdFont
    {
        public string Name { get; set; } = "Arial";
        public decimal Size { get; set; } = 8;
        public bool Bold { get; set; }
        public bool Italic { get; set; }
        public bool Underline { get; set; }
        public bool Strikethrough { get; set; }
        public short Weight { get { return (short)(Bold ? 700 : 400); } set { Bold = value >= 600; } }
        public short Charset { get; set; }

        public event stdole.FontEvents_FontChangedEventHandler FontChanged { add { } remove { } }

        // The font in twips (20 a point), the report's drawing unit.
        public Font ToFont()
        {
            FontStyle style = (Bold ? FontStyle.Bold : 0) | (Italic ? FontStyle.Italic : 0) | (Underline ? FontStyle.Underline : 0) | (Strikethrough ? FontStyle.Strikeout : 0);
            return new Font(Name, (float)Size * 20, style, GraphicsUnit.World);
        }
    }
}
