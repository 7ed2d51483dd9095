// Stands in for DevExpress WinForms tab control (DevExpress.XtraTab): a System.Windows.Forms control that
// paints a header strip and shows the selected page; hidden pages (PageVisible = False) keep their place.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;

namespace DevExpress.XtraTab
{
    /// <summary>
    /// Carries no pages, unlike DevExpress's TabPageChangedEventArgs, which gives the previous and
    /// the new page as PrevPage and Page.
    /// </summary>
    public class TabPageChangedEventArgs : EventArgs
    {
        internal TabPageChangedEventArgs() { }
    }
    public delegate void TabPageChangedEventHandler(object sender, TabPageChangedEventArgs e);

    public class XtraTabPage : Panel
    {
        public XtraTabPage() { Visible = false; }
        internal XtraTabControl Owner;
        bool pageVisible = true;
        public bool PageVisible { get => pageVisible; set { if (pageVisible == value) return; pageVisible = value; Owner?.OnPageVisibilityChanged(this); Owner?.PerformLayout(); } }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); Owner?.PerformLayout(); Owner?.Invalidate(); }
    }

    /// <summary>
    /// Pages can only be added here, through AddRange, and nothing removes them; DevExpress's page
    /// collection also has Add, Insert and Remove.
    /// </summary>
    public class XtraTabPageCollection : IEnumerable
    {
        readonly XtraTabControl owner;
        readonly List<XtraTabPage> pages = new List<XtraTabPage>();
        internal XtraTabPageCollection(XtraTabControl owner) { this.owner = owner; }
        public int Count => pages.Count;
        public XtraTabPage this[int index] => pages[index];
        public void AddRange(XtraTabPage[] items)
        {
            foreach (var page in items)
            {
                if (pages.Contains(page)) continue;
                pages.Add(page);
                page.Owner = owner;
                owner.OnPageAdded(page);
            }
        }
        internal int IndexOf(XtraTabPage page) => pages.IndexOf(page);
        internal bool Contains(XtraTabPage page) => pages.Contains(page);
        public IEnumerator GetEnumerator() => pages.GetEnumerator();
    }

    public class XtraTabControl : Control, ISupportInitialize
    {
        const int RowHeight = 22;
        int HeaderHeight => Math.Max(1, HeaderRows()) * RowHeight + 2;
        XtraTabPage selected;
        readonly List<KeyValuePair<XtraTabPage, Rectangle>> headers = new List<KeyValuePair<XtraTabPage, Rectangle>>();
        public XtraTabControl()
        {
            TabPages = new XtraTabPageCollection(this);
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint, true);
            Size = new Size(300, 200);
        }
        public XtraTabPageCollection TabPages { get; }
        /// <summary>
        /// Only the after-change event exists here; DevExpress also raises a cancellable
        /// SelectedPageChanging before the page changes.
        /// </summary>
        public event TabPageChangedEventHandler SelectedPageChanged;

        public XtraTabPage SelectedTabPage
        {
            get => initializing ? pending : selected;
            set
            {
                if (initializing) { pending = value; return; }
                if (value == selected || (value != null && (!TabPages.Contains(value) || !value.PageVisible))) return;
                selected = value;
                foreach (XtraTabPage p in TabPages) p.Visible = p == selected;
                PerformLayout();
                Invalidate();
                SelectedPageChanged?.Invoke(this, new TabPageChangedEventArgs());
            }
        }
        /// <summary>Index of the selected page among all pages, hidden ones included.</summary>
        public int SelectedTabPageIndex
        {
            get => selected == null ? -1 : TabPages.IndexOf(selected);
            set { if (value >= 0 && value < TabPages.Count) SelectedTabPage = TabPages[value]; }
        }

        internal void OnPageAdded(XtraTabPage page)
        {
            page.Visible = false;
            if (!Controls.Contains(page)) Controls.Add(page);
            if (initializing) return;
            if (selected == null && page.PageVisible) SelectedTabPage = page;
            PerformLayout(); Invalidate();
        }
        internal void OnPageVisibilityChanged(XtraTabPage page)
        {
            if (initializing) return;
            if (!page.PageVisible && page == selected) { SelectNextVisible(page); }
            else if (page.PageVisible && selected == null) SelectedTabPage = page;
            Invalidate();
        }
        void SelectNextVisible(XtraTabPage from)
        {
            int i = TabPages.IndexOf(from);
            for (int k = i + 1; k < TabPages.Count; k++) if (TabPages[k].PageVisible) { SelectedTabPage = TabPages[k]; return; }
            for (int k = i - 1; k >= 0; k--) if (TabPages[k].PageVisible) { SelectedTabPage = TabPages[k]; return; }
            selected = null; from.Visible = false;
            SelectedPageChanged?.Invoke(this, new TabPageChangedEventArgs());
        }

        public override Rectangle DisplayRectangle
        {
            get { var r = ClientRectangle; return new Rectangle(1, HeaderHeight + 1, Math.Max(0, r.Width - 2), Math.Max(0, r.Height - HeaderHeight - 2)); }
        }
        protected override void OnLayout(LayoutEventArgs e)
        {
            var d = DisplayRectangle;
            foreach (XtraTabPage p in TabPages) if (p.Bounds != d) p.Bounds = d;
            base.OnLayout(e);
        }
        // Headers wrap to further rows when they do not fit in one.
        int HeaderRows() { ComputeHeaders(); int rows = 0; foreach (var h in headers) rows = Math.Max(rows, h.Value.Y / RowHeight + 1); return rows; }
        /// <summary>
        /// Headers always wrap to more rows in this stub; DevExpress keeps them in one row with
        /// scroll buttons unless its MultiLine option is turned on.
        /// </summary>
        void ComputeHeaders()
        {
            headers.Clear();
            int x = 2, y = 2;
            foreach (XtraTabPage p in TabPages)
            {
                if (!p.PageVisible) continue;
                int w = TextRenderer.MeasureText(p.Text ?? "", new Font(Font, FontStyle.Bold)).Width + 12;
                if (x > 2 && x + w > Width - 2) { x = 2; y += RowHeight; }
                headers.Add(new KeyValuePair<XtraTabPage, Rectangle>(p, new Rectangle(x, y, w, RowHeight - 2)));
                x += w + 1;
            }
        }
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); PerformLayout(); }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            g.Clear(BackColor);
            ComputeHeaders();
            var body = new Rectangle(0, HeaderHeight, Width - 1, Height - HeaderHeight - 1);
            using (var pen = new Pen(SystemColors.ControlDark))
            {
                g.DrawRectangle(pen, body);
                foreach (var h in headers)
                {
                    var r = h.Value;
                    bool sel = h.Key == selected;
                    using (var b = new SolidBrush(sel ? SystemColors.Window : SystemColors.ControlLight)) g.FillRectangle(b, r.X, sel ? r.Y - 1 : r.Y, r.Width, sel ? r.Height + 2 : r.Height);
                    g.DrawRectangle(pen, r.X, sel ? r.Y - 1 : r.Y, r.Width, sel ? r.Height + 1 : r.Height);
                    TextRenderer.DrawText(g, h.Key.Text, sel ? new Font(Font, FontStyle.Bold) : Font, r, ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
                }
            }
        }
        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            foreach (var h in headers)
                if (h.Value.Contains(e.Location)) { SelectedTabPage = h.Key; break; }
        }
        // While the designer builds the control no page change is raised; EndInit shows the page it chose.
        bool initializing;
        XtraTabPage pending;
        public void BeginInit() { initializing = true; pending = selected; }
        public void EndInit()
        {
            if (!initializing) return;
            initializing = false;
            var want = pending != null && TabPages.Contains(pending) && pending.PageVisible ? pending : null;
            if (want == null) foreach (XtraTabPage p in TabPages) if (p.PageVisible) { want = p; break; }
            selected = want;
            foreach (XtraTabPage p in TabPages) p.Visible = p == selected;
            PerformLayout();
            Invalidate();
        }
    }
}
