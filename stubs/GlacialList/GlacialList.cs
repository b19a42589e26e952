// Stand-in for the GlacialList list control (GlacialComponents.Controls.GlacialList), which cannot
// be had here: only the members DMap's DialectInfo dialog uses. It paints the column headers and
// the rows with their text, and makes each cell's GLSubItem.Control its child, sized to the cell.
// With AutoHeight a row grows to its tallest control; a scroll bar (by whole rows) shows when the
// rows do not fit. It selects, sorts and resizes nothing: those properties are only kept.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace GlacialComponents.Controls
{
    public class GlacialList : Control
    {
        private readonly VScrollBar scroll = new VScrollBar { Visible = false, Dock = DockStyle.Right, LargeChange = 1 };
        private int[] rowHeights = new int[0];
        private bool laying;

        private int itemHeight = 17, headerHeight = 22;
        private bool headerVisible = true, autoHeight, showBorder = true, alternatingColors;
        private Color gridColor = Color.LightGray, alternateBackground = Color.DarkGreen;

        public GlacialList()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
            BackColor = SystemColors.ControlLightLight;
            Columns = new GLCollection<GLColumn>(c => c.List = this, ContentChanged);
            Items = new GLCollection<GLItem>(i => i.List = this, ContentChanged);
            scroll.ValueChanged += (s, e) => ContentChanged();
            Controls.Add(scroll);
        }

        public GLCollection<GLColumn> Columns { get; }
        public GLCollection<GLItem> Items { get; }

        public int ItemHeight { get { return itemHeight; } set { Change(ref itemHeight, value); } }
        public int HeaderHeight { get { return headerHeight; } set { Change(ref headerHeight, value); } }
        public bool HeaderVisible { get { return headerVisible; } set { Change(ref headerVisible, value); } }
        public bool AutoHeight { get { return autoHeight; } set { Change(ref autoHeight, value); } }
        public bool ShowBorder { get { return showBorder; } set { Change(ref showBorder, value); } }
        public bool AlternatingColors { get { return alternatingColors; } set { Change(ref alternatingColors, value); } }
        public Color AlternateBackground { get { return alternateBackground; } set { Change(ref alternateBackground, value); } }
        public Color GridColor { get { return gridColor; } set { Change(ref gridColor, value); } }

        // Kept only: this stand-in draws solid grid lines both ways where rows exist, in the
        // normal style, and has no selection, hot tracking, hover events, images or sorting.
        public GLGridTypes GridTypes { get; set; }
        public GLGridLines GridLines { get; set; }
        public GLGridLineStyles GridLineStyle { get; set; }
        public GLControlStyles ControlStyle { get; set; }
        public SortTypes SortType { get; set; }
        public Color SuperFlatHeaderColor { get; set; } = Color.White;
        public bool AllowColumnResize { get; set; } = true;
        public bool AllowMultiselect { get; set; }
        public bool BackgroundStretchToFit { get; set; } = true;
        public bool FullRowSelect { get; set; } = true;
        public bool HeaderWordWrap { get; set; }
        public bool ItemWordWrap { get; set; }
        public bool HotColumnTracking { get; set; }
        public bool HotItemTracking { get; set; }
        public Color HotTrackingColor { get; set; } = Color.LightGray;
        public bool HoverEvents { get; set; }
        public int HoverTime { get; set; } = 1;
        public ImageList ImageList { get; set; }
        public bool Selectable { get; set; } = true;
        public Color SelectedTextColor { get; set; } = Color.White;
        public Color SelectionColor { get; set; } = Color.DarkBlue;
        public bool ShowFocusRect { get; set; }

        private void Change<T>(ref T field, T value)
        {
            field = value;
            ContentChanged();
        }

        private int Border { get { return showBorder ? 1 : 0; } }
        private int RowsTop { get { return Border + (headerVisible ? headerHeight : 0); } }

        internal void ContentChanged()
        {
            LayoutRows();
            Invalidate();
        }

        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
            LayoutRows();
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            if (scroll.Visible)
                scroll.Value = Math.Max(0, Math.Min(scroll.Maximum, scroll.Value - Math.Sign(e.Delta)));
        }

        // Rows from the scroll bar's value down are placed under the header; the controls of rows
        // scrolled above it are hidden.
        private void LayoutRows()
        {
            if (laying) return;
            laying = true;
            try
            {
                var embedded = new HashSet<Control>();
                rowHeights = new int[Items.Count];
                int first = scroll.Visible ? scroll.Value : 0;
                int y = RowsTop;
                for (int r = 0; r < Items.Count; r++)
                {
                    GLItem item = Items[r];
                    int h = itemHeight;
                    for (int pass = 0; pass < 2; pass++)
                    {
                        int x = Border;
                        for (int c = 0; c < item.SubItems.Count; c++)
                        {
                            Control control = item.SubItems[c].Control;
                            int width = c < Columns.Count ? Columns[c].Width : 0;
                            if (control != null)
                            {
                                embedded.Add(control);
                                if (control.Parent != this) Controls.Add(control);
                                control.Bounds = new Rectangle(x, y, width, h);
                                control.Visible = r >= first && c < Columns.Count;
                                if (autoHeight && control.Height > h) h = control.Height;
                            }
                            x += width;
                        }
                        if (h == itemHeight) break; // nothing grew: no second pass needed
                    }
                    rowHeights[r] = h;
                    if (r >= first) y += h;
                }
                foreach (Control child in new List<Control>(EnumerateChildren()))
                    if (child != scroll && !embedded.Contains(child)) Controls.Remove(child);
                UpdateScrollBar(first);
                scroll.BringToFront();
            }
            finally { laying = false; }
        }

        private IEnumerable<Control> EnumerateChildren()
        {
            foreach (Control child in Controls) yield return child;
        }

        // The scroll bar reaches the first row from which all the rest fit.
        private void UpdateScrollBar(int first)
        {
            int room = ClientSize.Height - RowsTop - Border, used = 0, last = rowHeights.Length;
            while (last > 0 && used + rowHeights[last - 1] <= room) used += rowHeights[--last];
            scroll.Maximum = last; // may lower the value
            scroll.Visible = last > 0;
            if ((scroll.Visible ? scroll.Value : 0) != first)
            {
                laying = false;
                LayoutRows();
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Graphics g = e.Graphics;
            int b = Border, totalWidth = 0;
            foreach (GLColumn column in Columns) totalWidth += column.Width;

            if (headerVisible)
            {
                int x = b;
                foreach (GLColumn column in Columns)
                {
                    var cell = new Rectangle(x, b, column.Width, headerHeight);
                    ControlPaint.DrawButton(g, cell, ButtonState.Normal);
                    DrawCellText(g, column.Text, cell, ForeColor, column.TextAlignment);
                    x += column.Width;
                }
            }

            int y = RowsTop, first = scroll.Visible ? scroll.Value : 0;
            using (var grid = new Pen(gridColor))
            {
                for (int r = first; r < Items.Count && r < rowHeights.Length && y < ClientSize.Height; r++)
                {
                    GLItem item = Items[r];
                    int h = rowHeights[r];
                    Color back = alternatingColors && r % 2 == 1 ? alternateBackground : item.BackColor;
                    using (var brush = new SolidBrush(back)) g.FillRectangle(brush, b, y, totalWidth, h);
                    int x = b;
                    for (int c = 0; c < Columns.Count; c++)
                    {
                        var cell = new Rectangle(x, y, Columns[c].Width, h);
                        GLSubItem sub = c < item.SubItems.Count ? item.SubItems[c] : null;
                        if (sub != null)
                        {
                            if (!sub.BackColor.IsEmpty)
                                using (var brush = new SolidBrush(sub.BackColor)) g.FillRectangle(brush, cell);
                            if (sub.Control == null || sub.ForceText)
                                DrawCellText(g, sub.Text, cell, sub.ForeColor.IsEmpty ? item.ForeColor : sub.ForeColor,
                                    Columns[c].TextAlignment);
                        }
                        g.DrawLine(grid, cell.Right - 1, y, cell.Right - 1, y + h - 1);
                        x += Columns[c].Width;
                    }
                    g.DrawLine(grid, b, y + h - 1, b + totalWidth - 1, y + h - 1);
                    if (item.RowBorderSize > 0)
                        using (var pen = new Pen(item.RowBorderColor, item.RowBorderSize))
                            g.DrawRectangle(pen, b, y, totalWidth - 1, h - 1);
                    y += h;
                }
            }

            if (showBorder)
                ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid);
        }

        private void DrawCellText(Graphics g, string text, Rectangle cell, Color color, ContentAlignment alignment)
        {
            var flags = TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis;
            if ((alignment & (ContentAlignment.TopCenter | ContentAlignment.MiddleCenter | ContentAlignment.BottomCenter)) != 0)
                flags |= TextFormatFlags.HorizontalCenter;
            else if ((alignment & (ContentAlignment.TopRight | ContentAlignment.MiddleRight | ContentAlignment.BottomRight)) != 0)
                flags |= TextFormatFlags.Right;
            TextRenderer.DrawText(g, text, Font, Rectangle.Inflate(cell, -3, 0), color, flags);
        }
    }
}
