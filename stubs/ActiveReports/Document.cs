// ActiveReports stand-in: the laid-out report (DataDynamics.ActiveReports.Document): pages holding
// each printed control's text, lines, boxes and images at their positions (inches), drawing a page
// on any Graphics, and printing through System.Drawing.Printing.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Windows.Forms;
using DataDynamics.ActiveReports;

namespace DataDynamics.ActiveReports.Document
{
    /// <summary>
    /// Holds a laid-out report as a list of pages whose items (text lines, lines, boxes, images)
    /// are stored in inches from each page's top left corner. Page.Draw scales a Graphics that
    /// counts in points by 72 times the given scale, so the items can draw themselves in inches.
    /// Print opens a PrintDocument on Printer's settings and keeps only the dialog's range when
    /// SomePages is chosen. It sets each page to landscape when the page is wider than it is tall,
    /// and draws one page per PrintPage event.
    /// </summary>
    public enum PageOrientation { Default, Portrait, Landscape }

    public class Document : IDisposable
    {
        public Document(string name) { Name = name; }
        public string Name { get; set; }
        public PagesCollection Pages { get; } = new PagesCollection();
        public Printer Printer { get; } = new Printer();

        /// <summary>Prints every page, asking for the printer first.</summary>
        public void Print() { Print(true, true); }

        public void Print(bool showPrintDialog, bool showPrintProgressDialog)
        {
            using (var pd = new PrintDocument())
            {
                pd.DocumentName = Name;
                pd.PrinterSettings = Printer.PrinterSettings;
                if (!showPrintProgressDialog) pd.PrintController = new StandardPrintController();
                int next = 0, last = Pages.Count - 1;
                pd.BeginPrint += (s, e) =>
                {
                    next = 0; last = Pages.Count - 1;
                    if (pd.PrinterSettings.PrintRange == PrintRange.SomePages)
                    {
                        next = Math.Max(0, pd.PrinterSettings.FromPage - 1);
                        last = Math.Min(Pages.Count - 1, pd.PrinterSettings.ToPage - 1);
                    }
                };
                pd.QueryPageSettings += (s, e) =>
                {
                    if (next <= last) e.PageSettings.Landscape = Pages[next].Width > Pages[next].Height;
                };
                pd.PrintPage += (s, e) =>
                {
                    if (next > last) { e.HasMorePages = false; return; }
                    e.Graphics.PageUnit = GraphicsUnit.Point;
                    Pages[next].Draw(e.Graphics, 1f);
                    next++;
                    e.HasMorePages = next <= last;
                };
                if (showPrintDialog)
                {
                    using (var dlg = new PrintDialog { Document = pd, AllowSomePages = true, UseEXDialog = true })
                    {
                        pd.PrinterSettings.MinimumPage = 1;
                        pd.PrinterSettings.MaximumPage = Math.Max(1, Pages.Count);
                        if (dlg.ShowDialog() != DialogResult.OK) return;
                    }
                }
                pd.Print();
            }
        }

        public void Dispose() { Pages.Clear(); }
    }

    public class Printer
    {
        public PrinterSettings PrinterSettings { get; set; } = new PrinterSettings();
        public string PrinterName { get { return PrinterSettings.PrinterName; } set { PrinterSettings.PrinterName = value; } }
    }

    public class PagesCollection : IEnumerable<Page>
    {
        readonly List<Page> list = new List<Page>();
        public int Count => list.Count;
        public Page this[int index] => list[index];
        public void Add(Page page) { list.Add(page); }
        public void Insert(int index, Page page) { list.Insert(index, page); }
        public void RemoveAt(int index) { list.RemoveAt(index); }
        public void Clear() { list.Clear(); }
        public IEnumerator<Page> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    /// <summary>One printed page: its size and the things printed on it, in inches from the top left corner.</summary>
    public class Page
    {
        internal readonly List<PageItem> Items = new List<PageItem>();
        public Page(float width, float height) { Width = width; Height = height; }
        public float Width { get; }
        public float Height { get; }

        /// <summary>All the text printed on the page, top to bottom (for searching).</summary>
        public string Text
        {
            get
            {
                var sb = new System.Text.StringBuilder();
                foreach (var it in Items) if (it is TextItem t) sb.AppendLine(string.Join("\n", t.Lines));
                return sb.ToString();
            }
        }

        /// <summary>Draws the page with its top left corner at the origin of g, which counts in points; scale enlarges.</summary>
        public void Draw(Graphics g, float scale)
        {
            var state = g.Save();
            g.ScaleTransform(scale * 72f, scale * 72f);
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            foreach (var it in Items) it.Draw(g);
            g.Restore(state);
        }
    }

    internal abstract class PageItem
    {
        public float X, Y, W, H;
        public abstract void Draw(Graphics g);
        public abstract PageItem Moved(float dx, float dy);
        protected static float[] Dash(LineStyle s)
        {
            switch (s)
            {
                case LineStyle.Dash: return new[] { 4f, 2f };
                case LineStyle.Dot: return new[] { 1f, 2f };
                case LineStyle.DashDot: return new[] { 4f, 2f, 1f, 2f };
                case LineStyle.DashDotDot: return new[] { 4f, 2f, 1f, 2f, 1f, 2f };
                default: return null;
            }
        }
        protected static Pen MakePen(Color c, float weightPt, LineStyle s)
        {
            var p = new Pen(c, Math.Max(weightPt, 0.5f) / 72f);
            var d = Dash(s);
            if (d != null) p.DashPattern = d;
            return p;
        }
    }

    /// <summary>Text already broken into lines, each line drawn at its own offset.</summary>
    internal class TextItem : PageItem
    {
        public List<string> Lines = new List<string>();
        public List<float> LineX = new List<float>();   // offset of each line from X, inches
        public float LineHeight;                       // inches
        public float FirstBaseline;                    // inches below Y of the first baseline
        public Font Font;
        public Color Color = Color.Black, Back = Color.Transparent;
        public int Angle;                              // tenths of a degree
        public override void Draw(Graphics g)
        {
            if (Back.A > 0) using (var b = new SolidBrush(Back)) g.FillRectangle(b, X, Y, W, H);
            var st = g.Save();
            g.TranslateTransform(X, Y);
            if (Angle != 0)
            {
                // Rotated text turns around the box: 900 writes upwards from the bottom left corner.
                g.TranslateTransform(0, H);
                g.RotateTransform(-Angle / 10f);
            }
            // Text is drawn in points (a font of a few hundredths of a unit is drawn badly by libgdiplus).
            g.ScaleTransform(1 / 72f, 1 / 72f);
            using (var f = new Font(Font.FontFamily, Font.SizeInPoints, Font.Style, GraphicsUnit.Pixel))
            using (var b = new SolidBrush(Color))
            {
                float ascent = Fonts.Ascent(Font);
                for (int i = 0; i < Lines.Count; i++)
                    g.DrawString(Lines[i], f, b, LineX[i] * 72f, (FirstBaseline - ascent + i * LineHeight) * 72f, StringFormat.GenericTypographic);
            }
            g.Restore(st);
        }
        public override PageItem Moved(float dx, float dy) { var t = (TextItem)MemberwiseClone(); t.X += dx; t.Y += dy; return t; }
    }

    internal class LineItem : PageItem
    {
        public float X2, Y2; // X, Y = first end
        public Color Color = Color.Black;
        public float Weight = 1f;
        public LineStyle Style = LineStyle.Solid;
        public override void Draw(Graphics g)
        {
            if (Style == LineStyle.Transparent) return;
            using (var p = MakePen(Color, Weight, Style)) g.DrawLine(p, X, Y, X2, Y2);
        }
        public override PageItem Moved(float dx, float dy) { var t = (LineItem)MemberwiseClone(); t.X += dx; t.Y += dy; t.X2 += dx; t.Y2 += dy; return t; }
    }

    internal class BoxItem : PageItem
    {
        public ShapeType Shape;
        public float Radius; // inches
        public Color Line = Color.Black, Back = Color.Transparent;
        public float Weight = 1f;
        public LineStyle Style = LineStyle.Solid;
        public GraphicsPath Path()
        {
            var gp = new GraphicsPath();
            if (Shape == ShapeType.Ellipse) gp.AddEllipse(X, Y, W, H);
            else if (Shape == ShapeType.RoundRect && Radius > 0)
            {
                float r = Math.Min(Radius, Math.Min(W, H) / 2f), d = r * 2;
                gp.AddArc(X, Y, d, d, 180, 90); gp.AddArc(X + W - d, Y, d, d, 270, 90);
                gp.AddArc(X + W - d, Y + H - d, d, d, 0, 90); gp.AddArc(X, Y + H - d, d, d, 90, 90);
                gp.CloseFigure();
            }
            else gp.AddRectangle(new RectangleF(X, Y, W, H));
            return gp;
        }
        public override void Draw(Graphics g)
        {
            using (var gp = Path())
            {
                if (Back.A > 0) using (var b = new SolidBrush(Back)) g.FillPath(b, gp);
                if (Style != LineStyle.Transparent) using (var p = MakePen(Line, Weight, Style)) g.DrawPath(p, gp);
            }
        }
        public override PageItem Moved(float dx, float dy) { var t = (BoxItem)MemberwiseClone(); t.X += dx; t.Y += dy; return t; }
    }

    /// <summary>An image drawn into its box (X, Y, W, H); Clip keeps the natural size cut at the box.</summary>
    internal class ImageItem : PageItem
    {
        public Image Image;
        public SizeModes Mode;
        public Color Back = Color.Transparent;
        /// <summary>Where the image is drawn, in inches (may be larger than the box with Clip).</summary>
        public RectangleF Target()
        {
            float iw = Image.Width / (Image.HorizontalResolution > 0 ? Image.HorizontalResolution : 96f);
            float ih = Image.Height / (Image.VerticalResolution > 0 ? Image.VerticalResolution : 96f);
            switch (Mode)
            {
                case SizeModes.Stretch: return new RectangleF(X, Y, W, H);
                case SizeModes.Zoom:
                    float k = Math.Min(W / iw, H / ih);
                    return new RectangleF(X + (W - iw * k) / 2, Y + (H - ih * k) / 2, iw * k, ih * k);
                default: return new RectangleF(X, Y, iw, ih);
            }
        }
        public override void Draw(Graphics g)
        {
            if (Back.A > 0) using (var b = new SolidBrush(Back)) g.FillRectangle(b, X, Y, W, H);
            var clip = g.Clip;
            g.SetClip(new RectangleF(X, Y, W, H), CombineMode.Intersect);
            g.DrawImage(Image, Target());
            g.Clip = clip;
        }
        public override PageItem Moved(float dx, float dy) { var t = (ImageItem)MemberwiseClone(); t.X += dx; t.Y += dy; return t; }
    }

    internal static class Fonts
    {
        /// <summary>Distance from the top of a line to its baseline, inches.</summary>
        public static float Ascent(Font f)
        {
            var ff = f.FontFamily;
            return f.SizeInPoints / 72f * ff.GetCellAscent(f.Style) / ff.GetEmHeight(f.Style);
        }
        /// <summary>Distance between two lines, inches.</summary>
        public static float LineHeight(Font f)
        {
            var ff = f.FontFamily;
            return f.SizeInPoints / 72f * ff.GetLineSpacing(f.Style) / ff.GetEmHeight(f.Style);
        }
        static readonly Graphics measure = Graphics.FromImage(new Bitmap(1, 1));
        /// <summary>Width of a text in inches.</summary>
        public static float Width(string s, Font f)
        {
            if (string.IsNullOrEmpty(s)) return 0;
            lock (measure)
            {
                measure.PageUnit = GraphicsUnit.Point;
                return measure.MeasureString(s, f, PointF.Empty, StringFormat.GenericTypographic).Width / 72f;
            }
        }
    }
}
