// Stand-in for GlacialList's columns, rows and cells (GlacialComponents.Controls), which cannot be
// had here: only the members and enum values DMap's DialectInfo dialog uses. Every change tells
// the list showing them, which lays out its embedded controls again and repaints.
using System;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Windows.Forms;

namespace GlacialComponents.Controls
{
    public enum GLActivatedEmbeddedTypes { None }
    public enum SortTypes { InsertionSort }
    public enum GLGridTypes { gridOnExists }
    public enum GLGridLines { gridBoth }
    public enum GLGridLineStyles { gridSolid }
    public enum GLControlStyles { Normal }

    // The columns, rows or cells of one owner; adding, replacing or removing one tells the owner.
    public class GLCollection<T> : Collection<T>
    {
        private readonly Action<T> adopt;
        private readonly Action changed;

        internal GLCollection(Action<T> adopt, Action changed)
        {
            this.adopt = adopt;
            this.changed = changed;
        }

        public void AddRange(T[] items)
        {
            foreach (T item in items) Add(item);
        }

        protected override void InsertItem(int index, T item)
        {
            base.InsertItem(index, item);
            adopt(item);
            changed();
        }

        protected override void SetItem(int index, T item)
        {
            base.SetItem(index, item);
            adopt(item);
            changed();
        }

        protected override void RemoveItem(int index)
        {
            base.RemoveItem(index);
            changed();
        }

        protected override void ClearItems()
        {
            base.ClearItems();
            changed();
        }
    }

    public class GLColumn
    {
        private string text = "";
        private int width = 100;
        private ContentAlignment textAlignment = ContentAlignment.MiddleLeft;
        internal GlacialList List;

        public string Name { get; set; } = "";
        public GLActivatedEmbeddedTypes ActivatedEmbeddedType { get; set; }
        public bool CheckBoxes { get; set; }
        public int ImageIndex { get; set; } = -1;
        public bool NumericSort { get; set; }

        public string Text
        {
            get { return text; }
            set { text = value ?? ""; List?.ContentChanged(); }
        }

        public int Width
        {
            get { return width; }
            set { width = value; List?.ContentChanged(); }
        }

        public ContentAlignment TextAlignment
        {
            get { return textAlignment; }
            set { textAlignment = value; List?.ContentChanged(); }
        }
    }

    public class GLItem
    {
        private Color backColor = Color.White;
        private Color foreColor = Color.Black;
        internal GlacialList List;

        public GLItem()
        {
            SubItems = new GLCollection<GLSubItem>(s => s.Item = this, Changed);
        }

        public GLCollection<GLSubItem> SubItems { get; }
        public Color RowBorderColor { get; set; } = Color.Black;
        public int RowBorderSize { get; set; }

        // The row's text is its first cell's.
        public string Text
        {
            get { return SubItems.Count > 0 ? SubItems[0].Text : ""; }
            set
            {
                if (SubItems.Count == 0) SubItems.Add(new GLSubItem());
                SubItems[0].Text = value;
            }
        }

        public Color BackColor
        {
            get { return backColor; }
            set { backColor = value; Changed(); }
        }

        public Color ForeColor
        {
            get { return foreColor; }
            set { foreColor = value; Changed(); }
        }

        internal void Changed()
        {
            List?.ContentChanged();
        }
    }

    public class GLSubItem
    {
        private string text = "";
        private Color backColor = Color.Empty;
        private Color foreColor = Color.Black;
        private Control control;
        internal GLItem Item;

        public bool Checked { get; set; }
        public bool ForceText { get; set; }
        public HorizontalAlignment ImageAlignment { get; set; } = HorizontalAlignment.Left;
        public int ImageIndex { get; set; } = -1;

        public string Text
        {
            get { return text; }
            set { text = value ?? ""; Item?.Changed(); }
        }

        public Color BackColor
        {
            get { return backColor; }
            set { backColor = value; Item?.Changed(); }
        }

        public Color ForeColor
        {
            get { return foreColor; }
            set { foreColor = value; Item?.Changed(); }
        }

        // A control shown in this cell: the list makes it its child and sizes it to the cell.
        public Control Control
        {
            get { return control; }
            set { control = value; Item?.Changed(); }
        }
    }
}
