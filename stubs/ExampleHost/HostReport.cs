// Example host: the host's report (IAnsurReport/IAnsurReport2) drawing on images, one A4 page each,
// in twips (1440 an inch) at 96 dots an inch. Tables come as the plug-in writes them: a column
// format "<+560|<3000|>+1000|^+!900;" (alignment < ^ >, width in twips, '|' between columns) and rows
// of '|'-separated cells ending in ';', whose {\i\b ...} markup sets italic and bold. Every text drawn
// is kept in Texts and every line counted in LineCount, beside the page images in Pages.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Text.RegularExpressions;
using AnsurTypeLib;

namespace ExampleHost
{
    public class HostReport : IAnsurReport2
    {
        private const int PageWidthTwips = 11906, PageHeightTwips = 16838, Margin = 1134, TwipsPerPixel = 15;

        private readonly HostFont font = new HostFont();
        private readonly AnsurLng.CLanguageSetClass language = new AnsurLng.CLanguageSetClass();
        private Graphics graphics;

        public readonly List<Bitmap> Pages = new List<Bitmap>();
        public readonly List<string> Texts = new List<string>();
        public int LineCount { get; private set; }

        public HostReport()
        {
            NewPage();
        }

        public int IncludeFlag { get; set; }
        public EAnsurReportType ReportType { get; set; } = EAnsurReportType.mcsReportDetailed;
        public int CurrentX { get; set; }
        public int CurrentY { get; set; }
        public object Font { get { return font; } }
        public EAnsurReportTextStyle Style { get; set; }
        public int TableBorder { get; set; }
        public int TablePen { get; set; } = 1;
        public EAnsurTextAlign TextAlign { get; set; }
        public uint BrushColor { get; set; } = 0xFFFFFF;
        public int BrushStyle { get; set; }
        public int PenStyle { get; set; }
        public int TextAngle { get; set; }
        public int PageLeft { get { return Margin; } }
        public int PageRight { get { return PageWidthTwips - Margin; } }
        public int PageBottom { get { return PageHeightTwips - Margin; } }

        public int get_PageWidth(EAnsurReportTextStyle eStyle)
        {
            return PageRight - PageLeft;
        }

        public void NewPage()
        {
            Bitmap page = new Bitmap(PageWidthTwips / TwipsPerPixel, PageHeightTwips / TwipsPerPixel);
            page.SetResolution(96, 96);
            graphics?.Dispose();
            graphics = Graphics.FromImage(page);
            graphics.Clear(Color.White);
            graphics.ScaleTransform(1f / TwipsPerPixel, 1f / TwipsPerPixel);
            Pages.Add(page);
            CurrentX = PageLeft;
            CurrentY = Margin;
        }

        public string Translate(string sPlugInID, string sTxt, object[] vParams = null)
        {
            return language.Translate(sPlugInID, sTxt);
        }

        public int TextWidth(string text)
        {
            using (Font drawn = font.ToFont()) return (int)Math.Ceiling(graphics.MeasureString(text ?? "", drawn).Width);
        }

        public int TextHeight(string text)
        {
            using (Font drawn = font.ToFont()) return (int)Math.Ceiling(graphics.MeasureString(string.IsNullOrEmpty(text) ? "X" : text, drawn).Height);
        }

        public void DrawLine(int x1, int y1, int x2, int y2)
        {
            using (Pen pen = new Pen(Color.Black, TwipsPerPixel))
                graphics.DrawLine(pen, x1, y1, x2, y2);
            LineCount++;
        }

        public void DrawRectangle(int x1, int y1, int x2, int y2, int iRoundX = 0, int iRoundY = 0)
        {
            Rectangle area = Rectangle.FromLTRB(Math.Min(x1, x2), Math.Min(y1, y2), Math.Max(x1, x2), Math.Max(y1, y2));
            if (BrushStyle == 0)
                using (Brush brush = new SolidBrush(ColorTranslator.FromOle((int)BrushColor))) graphics.FillRectangle(brush, area);
            using (Pen pen = new Pen(Color.Black, TwipsPerPixel)) graphics.DrawRectangle(pen, area);
        }

        // The box is given by its left, top, width and height, as the plug-in's printers pass it.
        public void TextBox(string text, int x1, int y1, int x2, int y2, bool bFrame = false, bool bFill = false, bool bTranslate = false)
        {
            Rectangle box = new Rectangle(x1, y1, x2, y2);
            if (bFill)
                using (Brush brush = new SolidBrush(ColorTranslator.FromOle((int)BrushColor))) graphics.FillRectangle(brush, box);
            if (bFrame)
                using (Pen pen = new Pen(Color.Black, TwipsPerPixel)) graphics.DrawRectangle(pen, box);
            using (Font drawn = font.ToFont()) DrawText(bTranslate ? Translate("", text) : text, box, drawn, TextAlign);
        }

        public void AddTable(string columnFormat, string rowFormat, string cellFormat)
        {
            List<KeyValuePair<EAnsurTextAlign, int>> columns = new List<KeyValuePair<EAnsurTextAlign, int>>();
            foreach (string column in columnFormat.TrimEnd(';').Split('|'))
            {
                EAnsurTextAlign align = column.Contains(">") ? EAnsurTextAlign.ansuriarAlignRight : column.Contains("^") ? EAnsurTextAlign.ansuriarAlignCenter : EAnsurTextAlign.ansuriarAlignLeft;
                Match width = Regex.Match(column, @"-?\d+");
                columns.Add(new KeyValuePair<EAnsurTextAlign, int>(align, width.Success ? Math.Max(0, int.Parse(width.Value)) : 0));
            }
            foreach (string row in (rowFormat + cellFormat).Split(';'))
            {
                if (row.Length == 0) continue;
                string[] cells = row.Split('|');
                int height = TextHeight("X");
                if (CurrentY + height > PageBottom) NewPage();
                int x = PageLeft;
                for (int index = 0; index < cells.Length && index < columns.Count; index++)
                {
                    string cell = cells[index];
                    FontStyle style = (cell.Contains(@"\b") ? FontStyle.Bold : 0) | (cell.Contains(@"\i") ? FontStyle.Italic : 0);
                    string text = Regex.Replace(cell, @"\\[a-z]+ ?|[{}]", "").Trim();
                    using (Font drawn = new Font(font.Name, (float)font.Size * 20, style, GraphicsUnit.World))
                        DrawText(text, new Rectangle(x, CurrentY, columns[index].Value, height), drawn, columns[index].Key);
                    x += columns[index].Value;
                }
                CurrentY += height;
                if (TablePen > 0)
                    using (Pen pen = new Pen(Color.Gray, TablePen * TwipsPerPixel)) graphics.DrawLine(pen, PageLeft, CurrentY, x, CurrentY);
            }
        }

        private void DrawText(string text, Rectangle box, Font drawn, EAnsurTextAlign align)
        {
            if (string.IsNullOrEmpty(text)) return;
            Texts.Add(text);
            using (StringFormat format = new StringFormat())
            {
                format.Alignment = align == EAnsurTextAlign.ansuriarAlignRight ? StringAlignment.Far : align == EAnsurTextAlign.ansuriarAlignCenter ? StringAlignment.Center : StringAlignment.Near;
                graphics.DrawString(text, drawn, Brushes.Black, box, format);
            }
        }
    }
}
