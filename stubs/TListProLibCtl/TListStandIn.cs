// Stand-in for the list/grid control's COM object (the control behind AxTListProLibCtl.AxTList,
// CLSID a3fc1700-924c-11d5-8fe5-0004acd846ea): a tree of items, each with its cell definition and
// an optional grid, painted in the control; a click on an item raises ItemClick, a click on a grid
// cell raises GridCellClick, to the wrapper's event sink. Only the members the plug-in calls.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using AxHostStandIn;

namespace TListProLibCtl
{
    [Guid("A3FC1700-924C-11D5-8FE5-0004ACD846EA")]
    public class TListStandIn : ScrollableControl, IStandInEventSource
    {
        private const int Indent = 16;
        private const int TwipsPerPixel = 15;
        private const int DefaultColumnWidth = 80;

        private sealed class Item
        {
            public Item Parent;
            public int Bookmark;
            public bool Expanded, Selected, FontBold;
            public float FontSize;
            public int? ForeColor;
            public readonly TListValue Text = new TListValueStandIn();
            public TListCellDef CellDef;
            public TListGridStandIn Grid;
        }

        /// <summary>A painted row: an item, or one row of an item's grid.</summary>
        private sealed class Row
        {
            public Item Item;
            public int GridRow = -1;
            public int Top, Height;
        }

        private readonly List<Item> items = new List<Item>();
        private readonly List<_DTList7Events> sinks = new List<_DTList7Events>();
        private Item current, newest;
        private readonly TListCellDef listCellDef = new TListCellDefStandIn(null);
        private int lastBookmark;
        private bool redraw = true;

        public TListStandIn()
        {
            // The plug-in writes its items in white (16777215).
            BackColor = Color.Black;
            ForeColor = Color.White;
            AutoScroll = true;
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.ResizeRedraw, true);
        }

        public short ColDelimiter { get; set; }

        public EBorderStyle BorderStyle { get; set; }

        public bool ExpandNewItem { get; set; }

        public bool Redraw
        {
            get { return redraw; }
            set
            {
                redraw = value;
                Changed();
            }
        }

        public int ListCount
        {
            get { return items.Count; }
        }

        public int ListIndex
        {
            get { return items.IndexOf(current); }
            set
            {
                current = value >= 0 && value < items.Count ? items[value] : null;
                items.ForEach(i => i.Selected = i == current);
                Changed();
            }
        }

        public int NewIndex
        {
            get { return items.IndexOf(newest); }
        }

        /// <summary>
        /// Adds an item at the end of the list, or, given the index of an item, as its last sub-item;
        /// with ExpandNewItem its parents are expanded so that it shows.
        /// </summary>
        public void AddItem(string ItemText, object Index = null)
        {
            int parentIndex = Index == null ? -1 : Convert.ToInt32(Index);
            Item item = new Item { Parent = parentIndex < 0 ? null : items[parentIndex], Bookmark = ++lastBookmark };
            item.Text.Value = ItemText;
            item.CellDef = new TListCellDefStandIn(item.Text);
            items.Insert(parentIndex < 0 ? items.Count : LastSubItemIndex(parentIndex) + 1, item);
            for (Item parent = item.Parent; ExpandNewItem && parent != null; parent = parent.Parent)
            {
                parent.Expanded = true;
            }
            newest = item;
            Changed();
        }

        public void Clear()
        {
            items.Clear();
            current = newest = null;
            Changed();
        }

        /// <summary>Removes an item with its sub-items.</summary>
        public void RemoveItem(int Index)
        {
            items.RemoveRange(Index, LastSubItemIndex(Index) - Index + 1);
            Changed();
        }

        public int FindItem(string FindWhat, EFindFlags nFlags, int nFromIndex, int nToIndex)
        {
            StringComparison comparison = (nFlags & EFindFlags.TL_FI_DONTUSECASE) != 0 ? StringComparison.OrdinalIgnoreCase : StringComparison.Ordinal;
            for (int i = Math.Max(nFromIndex, 0); i <= Math.Min(nToIndex, items.Count - 1); i++)
            {
                string text = Convert.ToString(items[i].Text.Value);
                if ((nFlags & EFindFlags.TL_FI_STARTSWITH) != 0 ? text.StartsWith(FindWhat, comparison) : string.Equals(text, FindWhat, comparison))
                {
                    return i;
                }
            }
            return -1;
        }

        public object get_List(int Index)
        {
            return items[Index].Text.Value;
        }

        public void set_List(int Index, object range)
        {
            items[Index].Text.Value = range;
            Changed();
        }

        /// <summary>An item's bookmark; -1 for an index with no item.</summary>
        public int get_ItemBM(int Index)
        {
            return Index >= 0 && Index < items.Count ? items[Index].Bookmark : -1;
        }

        public int IndexByBM(int hTreeBookmark)
        {
            return items.FindIndex(i => i.Bookmark == hTreeBookmark);
        }

        /// <summary>An item's cell definition; -1 (the parent of a top-level item) gives the list's own.</summary>
        public TListCellDef get_ItemCell(int Index)
        {
            return Index == -1 ? listCellDef : items[Index].CellDef;
        }

        public int get_ItemParent(int Index)
        {
            return items.IndexOf(items[Index].Parent);
        }

        public bool get_HasSubItems(int Index)
        {
            return LastSubItemIndex(Index) > Index;
        }

        public int get_ItemLastSubItemIndex(int Index)
        {
            return LastSubItemIndex(Index);
        }

        public TListGrid get_ItemGrid(int Index)
        {
            Item item = items[Index];
            if (item.Grid == null)
            {
                item.Grid = new TListGridStandIn(this, item);
                Changed();
            }
            return item.Grid;
        }

        public bool get_ItemHasGrid(int Index)
        {
            return items[Index].Grid != null;
        }

        public void set_ItemFontBold(int Index, bool range)
        {
            items[Index].FontBold = range;
            Changed();
        }

        public void set_ItemFontSize(int Index, float range)
        {
            items[Index].FontSize = range;
            Changed();
        }

        public void set_ItemForeColor(int Index, int range)
        {
            items[Index].ForeColor = range;
            Changed();
        }

        public bool get_Expand(int Index)
        {
            return items[Index].Expanded;
        }

        public void set_Expand(int Index, bool range)
        {
            items[Index].Expanded = range;
            Changed();
        }

        /// <summary>Expands or collapses an item with all its sub-items; -1 means every item.</summary>
        public void set_ExpandEx(int Index, bool range)
        {
            int last = Index < 0 ? items.Count - 1 : LastSubItemIndex(Index);
            for (int i = Math.Max(Index, 0); i <= last; i++)
            {
                items[i].Expanded = range;
            }
            Changed();
        }

        public bool get_Selected(int Index)
        {
            return items[Index].Selected;
        }

        public void set_Selected(int Index, bool range)
        {
            items[Index].Selected = range;
            Changed();
        }

        public void Advise(object sink)
        {
            sinks.Add((_DTList7Events)sink);
        }

        public void Unadvise(object sink)
        {
            sinks.Remove((_DTList7Events)sink);
        }

        /// <summary>The index of an item (given as its grid knows it), or -1 once it is removed.</summary>
        internal int IndexOfItem(object item)
        {
            return items.IndexOf((Item)item);
        }

        internal void Changed()
        {
            if (!redraw)
            {
                return;
            }
            List<Row> rows = Layout();
            AutoScrollMinSize = new Size(0, rows.Count == 0 ? 0 : rows[rows.Count - 1].Top + rows[rows.Count - 1].Height);
            Invalidate();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (!redraw)
            {
                return;
            }
            if (BorderStyle != EBorderStyle.TLBORD_NONE)
            {
                ControlPaint.DrawBorder3D(e.Graphics, ClientRectangle, BorderStyle == EBorderStyle.TLBORD_FIXEDSINGLE ? Border3DStyle.Flat : BorderStyle == EBorderStyle.TLBORD_3DOUTSET ? Border3DStyle.Raised : Border3DStyle.Sunken);
            }
            e.Graphics.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y);
            foreach (Row row in Layout())
            {
                int left = Depth(row.Item) * Indent;
                if (row.GridRow < 0)
                {
                    Rectangle bounds = new Rectangle(left + Indent, row.Top, ClientSize.Width - left - Indent, row.Height);
                    if (row.Item.Selected)
                    {
                        e.Graphics.FillRectangle(SystemBrushes.Highlight, bounds);
                    }
                    if (get_HasSubItems(items.IndexOf(row.Item)))
                    {
                        TextRenderer.DrawText(e.Graphics, row.Item.Expanded ? "-" : "+", Font, new Rectangle(left, row.Top, Indent, row.Height), ForeColor);
                    }
                    using (Font font = FontOf(row.Item.FontSize, row.Item.FontBold))
                    {
                        Color color = row.Item.ForeColor.HasValue ? ColorTranslator.FromOle(row.Item.ForeColor.Value) : ForeColor;
                        TextRenderer.DrawText(e.Graphics, Convert.ToString(row.Item.Text.Value), font, bounds, color, TextFormatFlags.VerticalCenter | TextFormatFlags.Left);
                    }
                    continue;
                }
                TListGridStandIn grid = row.Item.Grid;
                TListCellDefStandIn gridCellDef = (TListCellDefStandIn)grid.GridCellDef;
                TListFontStandIn gridFont = (TListFontStandIn)gridCellDef.Font;
                using (Font font = FontOf(gridFont.Size, gridFont.Bold))
                using (Brush back = new SolidBrush(gridCellDef.Back.HasValue ? ColorTranslator.FromOle(gridCellDef.Back.Value) : SystemColors.Window))
                {
                    foreach (KeyValuePair<int, Rectangle> column in Columns(row))
                    {
                        TListCellDefStandIn cellDef = (TListCellDefStandIn)grid[row.GridRow, column.Key].CellDef;
                        TListCellDefStandIn colCellDef = (TListCellDefStandIn)grid.ColDefs[column.Key].CellDef;
                        int? fore = cellDef.Fore ?? colCellDef.Fore ?? gridCellDef.Fore;
                        ETextAlignment alignment = cellDef.Alignment ?? colCellDef.Alignment ?? gridCellDef.TextAlignment;
                        e.Graphics.FillRectangle(back, column.Value);
                        e.Graphics.DrawRectangle(SystemPens.ControlDark, column.Value);
                        TextRenderer.DrawText(e.Graphics, cellDef.Text, font, column.Value, fore.HasValue ? ColorTranslator.FromOle(fore.Value) : SystemColors.WindowText,
                            TextFormatFlags.VerticalCenter | (alignment >= ETextAlignment.TLTEXTALIGNMENT_RIGHT_TOP ? TextFormatFlags.Right : alignment >= ETextAlignment.TLTEXTALIGNMENT_CENTER_TOP ? TextFormatFlags.HorizontalCenter : TextFormatFlags.Left));
                    }
                }
            }
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            Point point = new Point(e.X - AutoScrollPosition.X, e.Y - AutoScrollPosition.Y);
            Row row = Layout().Find(r => point.Y >= r.Top && point.Y < r.Top + r.Height);
            if (row == null)
            {
                return;
            }
            short button = (short)(e.Button == MouseButtons.Right ? 2 : e.Button == MouseButtons.Middle ? 4 : 1);
            int index = items.IndexOf(row.Item);
            if (row.GridRow >= 0)
            {
                foreach (KeyValuePair<int, Rectangle> column in Columns(row))
                {
                    if (column.Value.Contains(point))
                    {
                        TListGridCell cell = row.Item.Grid[row.GridRow, column.Key];
                        foreach (_DTList7Events sink in sinks.ToArray())
                        {
                            sink.GridCellClick(cell, button);
                        }
                    }
                }
            }
            else if (point.X < (Depth(row.Item) + 1) * Indent)
            {
                set_Expand(index, !row.Item.Expanded);
            }
            else
            {
                ListIndex = index;
                foreach (_DTList7Events sink in sinks.ToArray())
                {
                    sink.ItemClick(index, button);
                }
            }
        }

        /// <summary>The rows shown: each item whose parents are expanded, each followed by the rows of its grid.</summary>
        private List<Row> Layout()
        {
            List<Row> rows = new List<Row>();
            int top = 0;
            foreach (Item item in items)
            {
                bool shown = true;
                for (Item parent = item.Parent; parent != null; parent = parent.Parent)
                {
                    shown &= parent.Expanded;
                }
                if (!shown)
                {
                    continue;
                }
                using (Font font = FontOf(item.FontSize, item.FontBold))
                {
                    rows.Add(new Row { Item = item, Top = top, Height = font.Height + 4 });
                    top += font.Height + 4;
                }
                if (item.Grid == null)
                {
                    continue;
                }
                TListFontStandIn gridFont = (TListFontStandIn)item.Grid.GridCellDef.Font;
                using (Font font = FontOf(gridFont.Size, gridFont.Bold))
                {
                    for (int gridRow = 0; gridRow < item.Grid.Rows; gridRow++)
                    {
                        rows.Add(new Row { Item = item, GridRow = gridRow, Top = top, Height = font.Height + 4 });
                        top += font.Height + 4;
                    }
                }
            }
            return rows;
        }

        /// <summary>The cells of a grid row that are shown, by column, with their bounds.</summary>
        private IEnumerable<KeyValuePair<int, Rectangle>> Columns(Row row)
        {
            TListGridStandIn grid = row.Item.Grid;
            int left = (Depth(row.Item) + 1) * Indent;
            for (int col = grid.ShowRowTitles != 0 ? 0 : 1; col < grid.Cols; col++)
            {
                int width = grid.ColDefs[col].Width > 0 ? grid.ColDefs[col].Width / TwipsPerPixel : DefaultColumnWidth;
                yield return new KeyValuePair<int, Rectangle>(col, new Rectangle(left, row.Top, width, row.Height));
                left += width;
            }
        }

        private static int Depth(Item item)
        {
            int depth = 0;
            for (Item parent = item.Parent; parent != null; parent = parent.Parent)
            {
                depth++;
            }
            return depth;
        }

        private int LastSubItemIndex(int index)
        {
            int last = index;
            while (last + 1 < items.Count && IsSubItemOf(items[last + 1], items[index]))
            {
                last++;
            }
            return last;
        }

        private static bool IsSubItemOf(Item item, Item ancestor)
        {
            for (Item parent = item.Parent; parent != null; parent = parent.Parent)
            {
                if (parent == ancestor)
                {
                    return true;
                }
            }
            return false;
        }

        private Font FontOf(float size, bool bold)
        {
            return new Font(Font.FontFamily, size > 0 ? size : Font.Size, bold ? FontStyle.Bold : FontStyle.Regular);
        }
    }
}
