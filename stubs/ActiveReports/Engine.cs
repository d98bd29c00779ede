// ActiveReports stand-in: the layout engine behind ActiveReport.Run(). It raises ReportStart, walks
// the DataSource the report set (an IDataReader such as MySqlDataReader, a DataTable/DataView or an
// OleDBDataSource), binds each control's DataField, raises the sections' Format/BeforePrint (report
// header/footer once, page header/footer on each page, group header/footer when the group's field
// changes, detail once per record), runs sub-reports where they are printed, starts a new page when
// the printable height is full and raises ReportEnd. The result is a list of pages of positioned
// text, lines, boxes and images (Document.cs).
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using DataDynamics.ActiveReports.Document;

namespace DataDynamics.ActiveReports
{
    /// <summary>A laid-out section: its things relative to its top, its height, and the heights where it may be cut between pages.</summary>
    internal class Band
    {
        public float Height;
        public readonly List<PageItem> Items = new List<PageItem>();
        public readonly List<float> Breaks = new List<float>();
        public readonly List<CrossSectionBox> Opens = new List<CrossSectionBox>();
        public Section Section;
    }

    internal class Engine
    {
        internal const string PageCountMark = "\u0001PageCount\u0001";
        const float Eps = 0.001f;

        readonly ActiveReport r;
        readonly Engine master;           // the engine of the main report (for page numbers), this for the main report
        readonly TextStyle normal;
        readonly List<Section> groupHeaders = new List<Section>(), groupFooters = new List<Section>();
        ReportHeader rh; ReportFooter rf; PageHeader ph; PageFooter pf; Detail detail;

        // main report: pages
        readonly List<Page> pages = new List<Page>();
        Page page;
        SizeF paper;
        float y, bodyStart, bodyBottom;
        bool stopped;
        // sub-report: one long band
        Band collected;
        readonly List<OpenBox> openBoxes = new List<OpenBox>();
        Dictionary<string, object> current;

        class OpenBox { public CrossSectionBox Box; public Section Header; public float Top; }

        public Engine(ActiveReport report) : this(report, null) { }
        Engine(ActiveReport report, Engine main)
        {
            r = report;
            master = main ?? this;
            normal = r.StyleSheet.Normal();
            foreach (var s in r.Sections)
            {
                if (s is ReportHeader a) rh = a;
                else if (s is ReportFooter b) rf = b;
                else if (s is PageHeader c) ph = c;
                else if (s is PageFooter d) pf = d;
                else if (s is Detail e) detail = e;
                else if (s is GroupHeader g) groupHeaders.Add(g);
                else if (s is GroupFooter f) groupFooters.Insert(0, f); // listed innermost first after Detail
            }
        }

        int PageNumber => master.pages.Count;

        // ---------------------------------------------------------------- main report
        public void RunMaster()
        {
            r.PageNumber = 0;
            r.OnReportStart();
            paper = r.PageSettings.PaperSize();
            using (var data = DataWalker.Open(r.DataSource, r.CalculatedFields))
            {
                NewPage();
                Walk(data);
                if (!stopped) FinishPage();
            }
            r.OnReportEnd();
            string total = pages.Count.ToString();
            foreach (var p in pages)
            {
                foreach (var it in p.Items)
                    if (it is TextItem t)
                        for (int i = 0; i < t.Lines.Count; i++) t.Lines[i] = t.Lines[i].Replace(PageCountMark, total);
                r.Document.Pages.Add(p);
            }
        }

        void NewPage()
        {
            if (page != null) FinishPage();
            if (r.MaxPages > 0 && pages.Count >= r.MaxPages) { stopped = true; page = null; return; }
            page = new Page(paper.Width, paper.Height);
            pages.Add(page);
            r.PageNumber = pages.Count;
            r.OnPageStart();
            var m = r.PageSettings.Margins;
            y = m.Top;
            bodyBottom = paper.Height - m.Bottom - (pf != null && pf.Visible ? pf.Height : 0);
            if (pages.Count == 1 && rh != null) { var b = Format(rh); if (b != null) Put(b, y); }
            if (ph != null)
            {
                var b = Format(ph);
                if (b != null) Put(b, y);
            }
            bodyStart = y;
            foreach (var ob in openBoxes) ob.Top = y;
        }

        void FinishPage()
        {
            foreach (var ob in openBoxes) AddBox(ob, y);
            if (pf != null)
            {
                var b = Format(pf);
                if (b != null)
                {
                    float saved = y;
                    y = paper.Height - r.PageSettings.Margins.Bottom - b.Height;
                    Put(b, y);
                    y = saved;
                }
            }
        }

        /// <summary>Adds the band's things at height top of the current page (or of the collected sub-report band).</summary>
        void Put(Band b, float top)
        {
            float left = collected == null ? r.PageSettings.Margins.Left : 0;
            var target = collected != null ? collected.Items : page.Items;
            foreach (var it in b.Items) target.Add(it.Moved(left, top));
            foreach (var c in b.Opens) openBoxes.Add(new OpenBox { Box = c, Header = b.Section, Top = top + c.Top });
            if (collected != null)
            {
                foreach (var br in b.Breaks) collected.Breaks.Add(top + br);
                collected.Breaks.Add(top + b.Height);
            }
            y = top + b.Height;
            CloseBoxes(b.Section, top);
        }

        void CloseBoxes(Section footer, float top)
        {
            var header = HeaderOf(footer);
            if (header == null) return;
            foreach (var ob in openBoxes.Where(o => o.Header == header).ToList())
            {
                AddBox(ob, top + ob.Box.Bottom);
                openBoxes.Remove(ob);
            }
        }

        Section HeaderOf(Section footer)
        {
            if (footer == null) return null;
            if (footer == rf) return rh;
            if (footer == pf) return ph;
            int i = groupFooters.IndexOf(footer);
            return i >= 0 && i < groupHeaders.Count ? groupHeaders[i] : null;
        }

        void AddBox(OpenBox ob, float bottom)
        {
            float left = collected == null ? r.PageSettings.Margins.Left : 0;
            var box = new BoxItem
            {
                X = left + ob.Box.Left, Y = ob.Top, W = ob.Box.Right - ob.Box.Left, H = Math.Max(0, bottom - ob.Top),
                Shape = ob.Box.Radius > 0 ? ShapeType.RoundRect : ShapeType.Rectangle, Radius = ob.Box.Radius / 72f,
                Line = ob.Box.LineColor, Weight = ob.Box.LineWeight
            };
            (collected != null ? collected.Items : page.Items).Add(box);
        }

        /// <summary>Puts a band below what is printed, on a new page when it does not fit; a band taller than a page is cut.</summary>
        void Place(Band b, bool atBottom)
        {
            if (b == null || stopped) return;
            if (collected != null) { Put(b, y); return; }
            if (atBottom)
            {
                if (b.Height > bodyBottom - y + Eps && y > bodyStart + Eps) NewPage();
                if (stopped) return;
                Put(b, Math.Max(y, bodyBottom - b.Height));
                return;
            }
            if (b.Height <= bodyBottom - y + Eps) { Put(b, y); return; }
            if (b.Height <= bodyBottom - bodyStart + Eps && y > bodyStart + Eps)
            {
                NewPage();
                if (!stopped) Put(b, y);
                return;
            }
            while (b != null && !stopped)
            {
                float avail = bodyBottom - y;
                if (b.Height <= avail + Eps) { Put(b, y); return; }
                float cut = b.Breaks.Where(br => br > Eps && br <= avail + Eps).DefaultIfEmpty(0).Max();
                if (cut <= Eps)
                {
                    if (y > bodyStart + Eps) { NewPage(); continue; }
                    cut = avail;
                    if (cut <= Eps) { Put(b, y); return; }
                }
                var head = new Band { Height = cut, Section = null };
                var tail = new Band { Height = b.Height - cut, Section = b.Section };
                foreach (var it in b.Items) (it.Y < cut - Eps ? head.Items : tail.Items).Add(it.Y < cut - Eps ? it : it.Moved(0, -cut));
                foreach (var br in b.Breaks) if (br > cut + Eps) tail.Breaks.Add(br - cut);
                head.Opens.AddRange(b.Opens);
                Put(head, y);
                NewPage();
                b = tail;
            }
        }

        // ---------------------------------------------------------------- sub-report
        /// <summary>Runs a sub-report (no page header/footer) into one band.</summary>
        Band RunSub(ActiveReport sub)
        {
            var e = new Engine(sub, master) { collected = new Band() };
            e.paper = master.paper;
            sub.OnReportStart();
            using (var data = DataWalker.Open(sub.DataSource, sub.CalculatedFields)) e.Walk(data);
            foreach (var ob in e.openBoxes) e.AddBox(ob, e.y);
            sub.OnReportEnd();
            e.collected.Height = e.y;
            return e.collected;
        }

        // ---------------------------------------------------------------- data and sections
        void Walk(DataWalker data)
        {
            if (rh != null && collected != null) Place(Format(rh), false);
            if (data == null)
            {
                foreach (var g in groupHeaders) Place(Format(g), false);
                if (detail != null) Place(Format(detail), false);
                for (int i = groupFooters.Count - 1; i >= 0; i--) Place(Format(groupFooters[i]), ((GroupFooter)groupFooters[i]).PrintAtBottom);
            }
            else
            {
                var row = data.Next();
                if (row != null)
                {
                    Bind(row);
                    foreach (var g in groupHeaders) Place(Format(g), false);
                }
                while (row != null && !stopped)
                {
                    if (detail != null) Place(Format(detail), false);
                    var next = data.Next();
                    int level = next == null ? 0 : ChangedLevel(row, next);
                    if (next == null && detail != null && detail.RepeatToFill && collected == null) Fill();
                    if (level >= 0)
                    {
                        for (int i = groupFooters.Count - 1; i >= level; i--)
                        {
                            BindSection(groupFooters[i], row);
                            Place(Format(groupFooters[i]), ((GroupFooter)groupFooters[i]).PrintAtBottom);
                        }
                    }
                    if (next != null)
                    {
                        Bind(next);
                        if (level >= 0) for (int k = level; k < groupHeaders.Count; k++) Place(Format(groupHeaders[k]), false);
                    }
                    row = next;
                }
            }
            if (rf != null) Place(Format(rf), rf.PrintAtBottom);
        }

        /// <summary>The outermost group whose field differs between two records (-1: none).</summary>
        int ChangedLevel(Dictionary<string, object> a, Dictionary<string, object> b)
        {
            for (int k = 0; k < groupHeaders.Count; k++)
            {
                string f = ((GroupHeader)groupHeaders[k]).DataField;
                if (string.IsNullOrEmpty(f)) continue;
                a.TryGetValue(f, out var va); b.TryGetValue(f, out var vb);
                if (!Equals(Convert.ToString(va), Convert.ToString(vb))) return k;
            }
            return -1;
        }

        /// <summary>Empty detail rows down to the end of the page, leaving room for the closing footers.</summary>
        void Fill()
        {
            float reserve = groupFooters.Where(s => s.Visible).Sum(s => s.Height) + (rf != null && rf.Visible ? rf.Height : 0);
            BindSection(detail, null);
            int guard = 0;
            while (!stopped && guard++ < 500)
            {
                var b = Format(detail);
                if (b == null || b.Height <= Eps || y + b.Height > bodyBottom - reserve + Eps) break;
                Put(b, y);
            }
        }

        void Bind(Dictionary<string, object> row)
        {
            current = row;
            foreach (var s in r.Sections) BindSection(s, row);
        }

        static void BindSection(Section s, Dictionary<string, object> row)
        {
            foreach (var c in s.Controls)
            {
                if (string.IsNullOrEmpty(c.DataField)) continue;
                object v = null;
                if (row != null) row.TryGetValue(c.DataField, out v);
                c.Bind(v);
            }
        }

        /// <summary>Raises Format and BeforePrint and lays the section out (null when it is hidden).</summary>
        Band Format(Section s)
        {
            if (s == null || stopped) return null;
            // The page count is known only at the end: until then its mark stands in the text, filled in at the end.
            foreach (var c in s.Controls) if (c is TextBox box && box.SummaryType == SummaryType.PageCount) box.Text = PageCountMark;
            s.OnFormat();
            if (!s.Visible) return null;
            s.OnBeforePrint();
            if (!s.Visible) return null;
            return Layout(s);
        }

        class Placed { public ARControl C; public float Top, Bottom, Grow; public List<PageItem> Items = new List<PageItem>(); public List<float> Breaks = new List<float>(); }

        Band Layout(Section s)
        {
            var band = new Band { Section = s };
            var placed = new List<Placed>();
            foreach (var c in s.Controls.Where(c => c.Visible).OrderBy(c => c.Top))
            {
                var p = new Placed { C = c, Top = c.Top, Bottom = c.Top + c.Height };
                if (c is CrossSectionBox csb) { band.Opens.Add(csb); continue; }
                float h = Render(c, p);
                p.Grow = h - c.Height;
                float shift = placed.Where(o => o.Grow != 0 && o.Bottom <= c.Top + Eps).Sum(o => o.Grow);
                if (shift != 0) { p.Items = p.Items.Select(i => i.Moved(0, shift)).ToList(); p.Breaks = p.Breaks.Select(b => b + shift).ToList(); }
                p.Top += shift; p.Bottom = p.Top + h;
                placed.Add(p);
            }
            float height = s.Height;
            float bottom = placed.Count == 0 ? 0 : placed.Max(p => p.Bottom);
            if (s.CanGrow && bottom > height) height = bottom;
            if (s.CanShrink && bottom < height) height = bottom;
            if (s.BackColor.A > 0) band.Items.Add(new BoxItem { X = 0, Y = 0, W = r.PrintWidth, H = height, Back = s.BackColor, Style = LineStyle.Transparent });
            foreach (var p in placed) { band.Items.AddRange(p.Items); band.Breaks.AddRange(p.Breaks); }
            band.Height = height;
            return band;
        }

        /// <summary>Makes the page things of one control at its place in the section; returns its printed height.</summary>
        float Render(ARControl c, Placed p)
        {
            switch (c)
            {
                case Line l:
                    p.Items.Add(new LineItem { X = l.X1, Y = l.Y1, X2 = l.X2, Y2 = l.Y2, Color = l.LineColor, Weight = l.LineWeight, Style = l.LineStyle });
                    return c.Height;
                case Shape sh:
                    p.Items.Add(new BoxItem { X = sh.Left, Y = sh.Top, W = sh.Width, H = sh.Height, Shape = sh.Style, Radius = sh.RoundingRadius, Line = sh.LineColor, Back = sh.BackColor, Weight = sh.LineWeight, Style = sh.LineStyle });
                    return c.Height;
                case Picture pic:
                    if (pic.BackColor.A > 0) p.Items.Add(new BoxItem { X = pic.Left, Y = pic.Top, W = pic.Width, H = pic.Height, Back = pic.BackColor, Style = LineStyle.Transparent });
                    if (pic.Image != null) p.Items.Add(new ImageItem { X = pic.Left, Y = pic.Top, W = pic.Width, H = pic.Height, Image = pic.Image, Mode = pic.SizeMode });
                    return c.Height;
                case Barcode bc:
                    return RenderBarcode(bc, p);
                case SubReport sr:
                    if (sr.Report == null) return c.Height;
                    var sb = RunSub(sr.Report);
                    foreach (var it in sb.Items) p.Items.Add(it.Moved(sr.Left, sr.Top));
                    foreach (var br in sb.Breaks) p.Breaks.Add(sr.Top + br);
                    float h = sr.Height;
                    if (sr.CanGrow && sb.Height > h) h = sb.Height;
                    if (sr.CanShrink && sb.Height < h) h = sb.Height;
                    if (sr.CloseBorder) p.Items.Add(new LineItem { X = sr.Left, Y = sr.Top + h, X2 = sr.Left + sr.Width, Y2 = sr.Top + h });
                    return h;
                case CheckBox cb:
                    {
                        float sz = Math.Min(0.14f, c.Height);
                        p.Items.Add(new BoxItem { X = cb.Left, Y = cb.Top + (c.Height - sz) / 2, W = sz, H = sz, Weight = 0.75f });
                        if (cb.Checked)
                        {
                            float x0 = cb.Left, y0 = cb.Top + (c.Height - sz) / 2;
                            p.Items.Add(new LineItem { X = x0 + sz * 0.2f, Y = y0 + sz * 0.55f, X2 = x0 + sz * 0.42f, Y2 = y0 + sz * 0.8f, Weight = 1.2f });
                            p.Items.Add(new LineItem { X = x0 + sz * 0.42f, Y = y0 + sz * 0.8f, X2 = x0 + sz * 0.82f, Y2 = y0 + sz * 0.2f, Weight = 1.2f });
                        }
                        return RenderText(cb, cb.Text, p, sz + 0.04f);
                    }
                case ReportInfo ri:
                    // Only {PageNumber} and {PageCount} are replaced. Other fields that
                    // ActiveReports' ReportInfo fills in, such as {RunDateTime}, stay in the
                    // printed text as written.
                    return RenderText(ri, (ri.FormatString ?? "").Replace("{PageNumber}", PageNumber.ToString()).Replace("{PageCount}", PageCountMark), p, 0);
                case TextBox tb:
                    return RenderText(tb, tb.SummaryType == SummaryType.PageCount ? PageCountMark : tb.Text, p, 0);
                case RichTextBox rtb:
                    string text = rtb.Text;
                    if (rtb.AutoReplaceFields && current != null)
                        foreach (var kv in current) text = text.Replace("[" + kv.Key + "]", kv.Value == null || kv.Value is DBNull ? "" : Convert.ToString(kv.Value));
                    return RenderText(rtb, text, p, 0);
                case TextControl t:
                    return RenderText(t, t.Text, p, 0);
            }
            return c.Height;
        }

        float RenderText(TextControl t, string text, Placed p, float indent)
        {
            var font = t.St.GetFont(normal);
            var item = new TextItem
            {
                X = t.Left, Y = t.Top, W = t.Width, H = t.Height, Font = font,
                Color = t.St.Color ?? normal.Color ?? Color.Black,
                Back = t.St.BackColor ?? Color.Transparent,
                Angle = t is Label lb ? lb.Angle : 0
            };
            item.LineHeight = Fonts.LineHeight(font) + t.LineSpacing / 72f;
            item.FirstBaseline = Fonts.Ascent(font);
            float avail = (item.Angle == 900 || item.Angle == 2700 ? t.Height : t.Width) - indent;
            bool wrap = t.WordWrap && !(t.St.NoWrap ?? false) && item.Angle == 0;
            var lines = Wrap(text ?? "", font, avail, wrap, t.MultiLine);
            float needed = lines.Count * item.LineHeight;
            float h = t.Height;
            if (item.Angle == 0)
            {
                if (t.CanGrow && needed > h + Eps) h = needed;
                else if (t.CanShrink && needed < h) h = needed;
                else if (needed > h + Eps) { int fit = Math.Max(1, (int)Math.Floor((h + Eps) / item.LineHeight)); lines = lines.Take(fit).ToList(); needed = lines.Count * item.LineHeight; }
                item.H = h;
                string va = t.St.VAlign ?? normal.VAlign;
                if (va == "middle") item.FirstBaseline += (h - needed) / 2;
                else if (va == "bottom") item.FirstBaseline += h - needed;
            }
            var align = t.St.Align ?? normal.Align ?? TextAlignment.Left;
            foreach (var l in lines)
            {
                float w = Measure(l, font);
                item.Lines.Add(l);
                item.LineX.Add(indent + (align == TextAlignment.Right ? avail - w : align == TextAlignment.Center ? (avail - w) / 2 : 0));
            }
            p.Items.Add(item);
            return h;
        }

        /// <summary>Width of a text in inches; the page count mark counts as two digits.</summary>
        static float Measure(string s, Font f) { return Fonts.Width(s.Replace(PageCountMark, "99"), f); }

        static List<string> Wrap(string text, Font font, float width, bool wrap, bool multiLine)
        {
            var result = new List<string>();
            var paras = text.Replace("\r\n", "\n").Replace('\r', '\n').Split('\n');
            if (!multiLine) paras = new[] { string.Join(" ", paras) };
            foreach (var para in paras)
            {
                if (!wrap || Measure(para, font) <= width + Eps) { result.Add(para); continue; }
                string line = "";
                foreach (var word in para.Split(' '))
                {
                    string cand = line.Length == 0 ? word : line + " " + word;
                    if (Measure(cand, font) <= width + Eps || line.Length == 0 && Measure(word, font) <= width + Eps) { line = cand; continue; }
                    if (line.Length > 0) result.Add(line);
                    line = word;
                    // a word longer than the box is cut by characters
                    while (line.Length > 1 && Measure(line, font) > width + Eps)
                    {
                        int n = line.Length - 1;
                        while (n > 1 && Measure(line.Substring(0, n), font) > width + Eps) n--;
                        result.Add(line.Substring(0, n));
                        line = line.Substring(n);
                    }
                }
                result.Add(line);
            }
            return result;
        }

        float RenderBarcode(Barcode bc, Placed p)
        {
            if (string.IsNullOrEmpty(bc.Text)) return bc.Height;
            bool qr = bc.Style == BarCodeStyle.QRCode;
            float captionH = !qr && bc.CaptionPosition != BarCodeCaptionPosition.None ? Fonts.LineHeight(bc.Font) : 0;
            float barsTop = bc.Top + (bc.CaptionPosition == BarCodeCaptionPosition.Above ? captionH : 0);
            float barsH = Math.Max(0.05f, bc.Height - captionH);
            // Code_128_A, Code_128_B, Code_128_C and Code_128auto all become ZXing's CODE_128,
            // which picks the code sets itself. The style never forces one code set as
            // ActiveReports does. Every style other than EAN_13 and QRCode is also written as Code
            // 128.
            var writer = new ZXing.BarcodeWriter
            {
                Format = qr ? ZXing.BarcodeFormat.QR_CODE : bc.Style == BarCodeStyle.EAN_13 ? ZXing.BarcodeFormat.EAN_13 : ZXing.BarcodeFormat.CODE_128,
                Options = new ZXing.Common.EncodingOptions { Width = (int)(bc.Width * 200), Height = (int)(barsH * 200), Margin = 0, PureBarcode = true }
            };
            if (qr) writer.Options.Hints[ZXing.EncodeHintType.CHARACTER_SET] = (bc.QRCode.Encoding ?? System.Text.Encoding.UTF8).WebName;
            Bitmap bmp;
            try { bmp = writer.Write(bc.Text); }
            catch (ArgumentException) { return RenderText(new Label { Left = bc.Left, Top = bc.Top, Width = bc.Width, Height = bc.Height, Text = bc.Text }, bc.Text, p, 0); }
            p.Items.Add(new ImageItem { X = bc.Left, Y = barsTop, W = bc.Width, H = barsH, Image = bmp, Mode = qr ? SizeModes.Zoom : SizeModes.Stretch });
            if (captionH > 0)
            {
                var cap = new Label { Left = bc.Left, Top = bc.CaptionPosition == BarCodeCaptionPosition.Above ? bc.Top : bc.Top + barsH, Width = bc.Width, Height = captionH, Font = bc.Font, ForeColor = bc.ForeColor, Alignment = TextAlignment.Center };
                RenderText(cap, bc.Text, p, 0);
            }
            return bc.Height;
        }
    }

    /// <summary>Reads the records of a report's DataSource one at a time, as name/value pairs.</summary>
    internal class DataWalker : IDisposable
    {
        IDataReader reader;
        IEnumerator<object> rows;
        IDbConnection ownConnection;
        FieldCollection calculated;

        /// <summary>null when the report has no data source (its Detail then prints once).</summary>
        public static DataWalker Open(object source, FieldCollection calculated)
        {
            if (source == null) return null;
            var w = new DataWalker { calculated = calculated };
            switch (source)
            {
                case IDataReader rd: w.reader = rd; break;
                case DataTable t: w.rows = t.Rows.Cast<object>().GetEnumerator(); break;
                case DataView v: w.rows = v.Cast<object>().GetEnumerator(); break;
                // A DataSet always gives the rows of its first table, or no rows when it has no
                // table. No data member is consulted to choose another table, as ActiveReports
                // does with DataMember.
                case DataSet ds: w.rows = ds.Tables.Count > 0 ? ds.Tables[0].Rows.Cast<object>().GetEnumerator() : Enumerable.Empty<object>().GetEnumerator(); break;
                case DataSources.OleDBDataSource o:
                    w.ownConnection = DataSources.OleDBDataSource.OpenConnection(o.ConnectionString);
                    var cmd = w.ownConnection.CreateCommand();
                    cmd.CommandText = o.SQL;
                    w.reader = cmd.ExecuteReader();
                    break;
                default: throw new ArgumentException("DataSource non supportato: " + source.GetType().FullName);
            }
            return w;
        }

        public Dictionary<string, object> Next()
        {
            var d = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
            if (reader != null)
            {
                if (reader.IsClosed || !reader.Read()) return null;
                for (int i = 0; i < reader.FieldCount; i++)
                {
                    string n = reader.GetName(i);
                    if (!d.ContainsKey(n)) d[n] = reader.GetValue(i);
                }
            }
            else
            {
                if (!rows.MoveNext()) return null;
                DataRow row = rows.Current is DataRowView rv ? rv.Row : (DataRow)rows.Current;
                foreach (DataColumn c in row.Table.Columns) d[c.ColumnName] = row[c];
            }
            // A calculated field's Formula is never evaluated here. Each record gets the field's
            // Value, else its DefaultValue, and only when the source has no column of that name.
            // ActiveReports computes the Formula for each record.
            foreach (var f in calculated) if (!d.ContainsKey(f.Name)) d[f.Name] = f.Value ?? f.DefaultValue;
            return d;
        }

        public void Dispose()
        {
            if (ownConnection != null) { reader?.Dispose(); ownConnection.Dispose(); }
        }
    }
}
