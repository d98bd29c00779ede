// ActiveReports stand-in: the report preview control (DataDynamics.ActiveReports.Viewer.Viewer) with
// its toolbar (DataDynamics.ActiveReports.Toolbar): a page list, print, copy, find, zoom and page
// navigation; the current page is painted from Document.Pages.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace DataDynamics.ActiveReports.Toolbar
{
    public enum ButtonStyle { Button, DropDown, Toggle, Separator, Label, TextBox }

    /// <summary>A toolbar tool; Id tells which one it is in ToolClick.</summary>
    public class Button
    {
        string caption = "";
        bool visible = true, enabled = true;
        internal ToolStripItem Item;
        internal Action OnClick;
        public int Id { get; set; }
        public ButtonStyle ButtonStyle { get; set; } = ButtonStyle.Button;
        public string Caption { get { return caption; } set { caption = value ?? ""; if (Item != null) Item.Text = caption; } }
        public string ToolTip { get; set; } = "";
        public bool Visible { get { return visible; } set { visible = value; if (Item != null) Item.Visible = value; } }
        public bool Enabled { get { return enabled; } set { enabled = value; if (Item != null) Item.Enabled = value; } }
    }

    public class ToolClickEventArgs : EventArgs
    {
        public ToolClickEventArgs(Button tool) { Tool = tool; }
        public Button Tool { get; }
    }

    public class Tools : IEnumerable<Button>
    {
        readonly List<Button> list = new List<Button>();
        readonly Toolbar owner;
        internal Tools(Toolbar owner) { this.owner = owner; }
        public int Count => list.Count;
        public Button this[int index] => list[index];
        public void Add(Button b) { list.Add(b); owner.Attach(b); }
        public IEnumerator<Button> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    public class Toolbar
    {
        internal readonly ToolStrip Strip = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden, Dock = DockStyle.Top };
        internal Action<Button> Clicked;
        public Toolbar() { Tools = new Tools(this); }
        public Tools Tools { get; }
        public Font Font { get { return Strip.Font; } set { Strip.Font = value; } }

        internal void Attach(Button b)
        {
            ToolStripItem it;
            switch (b.ButtonStyle)
            {
                case ButtonStyle.Separator: it = new ToolStripSeparator(); break;
                case ButtonStyle.Label: it = new ToolStripLabel(b.Caption); break;
                case ButtonStyle.TextBox: it = new ToolStripTextBox { Width = 40 }; break;
                default: it = new ToolStripButton(b.Caption); break;
            }
            it.ToolTipText = b.ToolTip;
            it.Visible = b.Visible;
            it.Enabled = b.Enabled;
            if (b.ButtonStyle != ButtonStyle.Separator && b.ButtonStyle != ButtonStyle.TextBox)
                it.Click += (s, e) => { b.OnClick?.Invoke(); Clicked?.Invoke(b); };
            b.Item = it;
            Strip.Items.Add(it);
        }
    }
}

namespace DataDynamics.ActiveReports.Viewer
{
    using DataDynamics.ActiveReports.Toolbar;
    using Doc = DataDynamics.ActiveReports.Document;

    public enum DisplayUnits { Metric, English }
    public enum ViewType { Normal, Multipage, Continuous }

    public class ReportViewerSettings
    {
        internal Control Surface;
        public Color BackColor { get { return Surface.BackColor; } set { Surface.BackColor = value; } }
        public DisplayUnits DisplayUnits { get; set; }
        public int MultiplePageCols { get; set; } = 3;
        public int MultiplePageRows { get; set; } = 2;
        public ViewType ViewType { get; set; }
    }

    public class TableOfContentsSettings
    {
        internal ListBox List;
        internal System.Windows.Forms.Label Title;
        public string Text { get { return Title.Text; } set { Title.Text = value; } }
        public int Width { get { return List.Parent.Width; } set { List.Parent.Width = value; } }
    }

    public class Viewer : UserControl
    {
        Doc.Document document;
        int pageIndex;
        float zoom = 1f;
        readonly PageSurface surface;
        readonly Panel scroller, tocPanel;
        readonly ToolStripTextBox pageBox;
        readonly ToolStripLabel zoomLabel;

        public Viewer()
        {
            Toolbar = new global::DataDynamics.ActiveReports.Toolbar.Toolbar();
            surface = new PageSurface(this) { BackColor = SystemColors.ControlDark };
            scroller = new Panel { Dock = DockStyle.Fill, AutoScroll = true, BackColor = SystemColors.ControlDark };
            scroller.Controls.Add(surface);
            var list = new ListBox { Dock = DockStyle.Fill, IntegralHeight = false };
            var title = new System.Windows.Forms.Label { Dock = DockStyle.Top, Text = "Table Of Contents", Height = 20 };
            tocPanel = new Panel { Dock = DockStyle.Left, Width = 200, Visible = false };
            tocPanel.Controls.Add(list);
            tocPanel.Controls.Add(title);
            list.SelectedIndexChanged += (s, e) => { if (list.SelectedIndex >= 0) ShowPage(list.SelectedIndex); };
            ReportViewer = new ReportViewerSettings { Surface = scroller };
            TableOfContents = new TableOfContentsSettings { List = list, Title = title };
            Controls.Add(scroller);
            Controls.Add(tocPanel);
            Controls.Add(Toolbar.Strip);

            // The standard tools, at the places the program addresses them by index.
            Add("Indice", "Elenco delle pagine", () => tocPanel.Visible = !tocPanel.Visible);  // 0
            Sep();  // 1
            Add("Print...", "Stampa", () => document?.Print(true, true));  // 2
            Sep();  // 3
            Add("Copia", "Copia la pagina", CopyPage);  // 4
            Sep();  // 5
            Add("Trova", "Trova un testo", Find);  // 6
            Sep();  // 7
            Add("Pagina", "Pagina intera", () => FitPage(false));  // 8
            Add("Larghezza", "Larghezza pagina", () => FitPage(true));  // 9
            Sep();  // 10
            Add("-", "Riduci", () => SetZoom(zoom / 1.25f));  // 11
            Add("+", "Ingrandisci", () => SetZoom(zoom * 1.25f));  // 12
            var zl = new Button { Caption = "100%", ButtonStyle = ButtonStyle.Label, Id = 13 };
            Toolbar.Tools.Add(zl);  // 13
            zoomLabel = (ToolStripLabel)zl.Item;
            Sep();  // 14
            Sep();  // 15
            Add("<", "Pagina precedente", () => ShowPage(pageIndex - 1));  // 16
            Add(">", "Pagina successiva", () => ShowPage(pageIndex + 1));  // 17
            var pb = new Button { ButtonStyle = ButtonStyle.TextBox, Id = 18 };
            Toolbar.Tools.Add(pb);  // 18
            pageBox = (ToolStripTextBox)pb.Item;
            pageBox.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter && int.TryParse(pageBox.Text.Split('/')[0].Trim(), out int n)) ShowPage(n - 1); };
            Sep();  // 19
            Add("|<", "Prima pagina", () => ShowPage(0));  // 20
            Add(">|", "Ultima pagina", () => ShowPage(int.MaxValue));  // 21
            Toolbar.Clicked = b => ToolClick?.Invoke(this, new ToolClickEventArgs(b));
        }

        void Add(string caption, string tip, Action act)
        {
            Toolbar.Tools.Add(new Button { Caption = caption, ToolTip = tip, Id = Toolbar.Tools.Count, OnClick = act });
        }
        void Sep() { Toolbar.Tools.Add(new Button { ButtonStyle = ButtonStyle.Separator, Id = Toolbar.Tools.Count }); }

        public global::DataDynamics.ActiveReports.Toolbar.Toolbar Toolbar { get; }
        public ReportViewerSettings ReportViewer { get; }
        public TableOfContentsSettings TableOfContents { get; }
        public int TabTitleLength { get; set; } = 35;

        /// <summary>Raised when a toolbar tool is clicked (after its own action, if it has one).</summary>
        public event EventHandler<ToolClickEventArgs> ToolClick;

        public Doc.Document Document
        {
            get { return document; }
            set
            {
                document = value;
                // Each page gets one "Pagina n" entry in the table of contents here, so picking
                // entry i shows page i. The real viewer fills its table of contents from the
                // document's bookmarks instead.
                TableOfContents.List.Items.Clear();
                if (document != null)
                    for (int i = 0; i < document.Pages.Count; i++) TableOfContents.List.Items.Add("Pagina " + (i + 1));
                ShowPage(0);
            }
        }

        int Count => document?.Pages.Count ?? 0;

        void ShowPage(int i)
        {
            pageIndex = Math.Max(0, Math.Min(i, Count - 1));
            pageBox.Text = Count == 0 ? "" : (pageIndex + 1) + "/" + Count;
            Relayout();
        }

        void SetZoom(float z)
        {
            zoom = Math.Max(0.1f, Math.Min(8f, z));
            zoomLabel.Text = Math.Round(zoom * 100) + "%";
            Relayout();
        }

        void FitPage(bool widthOnly)
        {
            if (Count == 0) return;
            var p = document.Pages[pageIndex];
            float dpi = ScreenDpi();
            float zw = (scroller.ClientSize.Width - 40) / (p.Width * dpi), zh = (scroller.ClientSize.Height - 40) / (p.Height * dpi);
            SetZoom(widthOnly ? zw : Math.Min(zw, zh));
        }

        float ScreenDpi() { using (var g = CreateGraphics()) return g.DpiX; }

        /// <summary>
        /// Only the page at pageIndex is sized and painted, so ViewType, MultiplePageCols and
        /// MultiplePageRows are stored but have no effect. The real viewer shows a grid of pages in
        /// Multipage view and scrolls through all pages in Continuous view.
        /// </summary>
        void Relayout()
        {
            if (Count == 0) { surface.Size = new Size(1, 1); surface.Invalidate(); return; }
            var p = document.Pages[pageIndex];
            float dpi = ScreenDpi();
            surface.Size = new Size((int)(p.Width * dpi * zoom) + 40, (int)(p.Height * dpi * zoom) + 40);
            surface.Invalidate();
        }

        void CopyPage()
        {
            if (Count == 0) return;
            var p = document.Pages[pageIndex];
            using (var bmp = new Bitmap((int)(p.Width * 96), (int)(p.Height * 96)))
            {
                using (var g = Graphics.FromImage(bmp)) { g.Clear(Color.White); g.PageUnit = GraphicsUnit.Pixel; p.Draw(g, 96f / 72f); }
                Clipboard.SetImage(bmp);
            }
        }

        void Find()
        {
            if (Count == 0) return;
            string what = Microsoft.VisualBasic.Interaction.InputBox("Testo da cercare:", "Trova");
            if (string.IsNullOrEmpty(what)) return;
            for (int k = 1; k <= Count; k++)
            {
                int i = (pageIndex + k) % Count;
                if (document.Pages[i].Text.IndexOf(what, StringComparison.CurrentCultureIgnoreCase) >= 0) { ShowPage(i); return; }
            }
            MessageBox.Show("Testo non trovato.", "Trova");
        }

        /// <summary>Paints the current page on white paper, with a margin around it.</summary>
        class PageSurface : Control
        {
            readonly Viewer v;
            public PageSurface(Viewer v) { this.v = v; DoubleBuffered = true; }
            protected override void OnPaint(PaintEventArgs e)
            {
                base.OnPaint(e);
                if (v.Count == 0) return;
                var p = v.document.Pages[v.pageIndex];
                float k = e.Graphics.DpiX * v.zoom;
                e.Graphics.FillRectangle(Brushes.White, 20, 20, p.Width * k, p.Height * k);
                e.Graphics.DrawRectangle(Pens.Black, 20, 20, p.Width * k, p.Height * k);
                e.Graphics.TranslateTransform(20, 20);
                e.Graphics.PageUnit = GraphicsUnit.Pixel;
                p.Draw(e.Graphics, k / 72f);
            }
        }
    }
}
