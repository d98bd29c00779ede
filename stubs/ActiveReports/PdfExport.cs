// ActiveReports stand-in: PDF export of a laid-out report
// (DataDynamics.ActiveReports.Export.Pdf.PdfExport). A small PDF writer: each page's text in the
// standard PDF fonts (Helvetica, Times, Courier, WinAnsi encoding), lines, boxes and images.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.Globalization;
using System.IO;
using System.IO.Compression;
using System.Text;
using DataDynamics.ActiveReports.Document;

namespace DataDynamics.ActiveReports.Export.Pdf
{
    /// <summary>
    /// Writes a laid-out report as a PDF 1.4 file. The twelve standard Type1 fonts go out first.
    /// Each page then gets a Flate-compressed content stream built from its text, line, box and
    /// image items, and a page object. The page tree, the catalog and a cross-reference table
    /// follow. Reserve hands out object numbers, and Begin records each object's byte offset from a
    /// running count of bytes written, so the offsets stay right only while all output passes
    /// through Raw. Each Image instance is converted to 24-bit RGB once and reused on later pages.
    /// Text is encoded in code page 1252, with unmappable characters written as '?'.
    /// </summary>
    public class PdfExport : System.ComponentModel.Component
    {
        /// <summary>Writes every page of the document to a PDF file.</summary>
        public void Export(global::DataDynamics.ActiveReports.Document.Document document, string filePath)
        {
            using (var fs = new FileStream(filePath, FileMode.Create, FileAccess.Write)) Export(document, fs);
        }

        public void Export(global::DataDynamics.ActiveReports.Document.Document document, Stream stream)
        {
            new PdfWriter(stream).Write(document);
        }
    }

    internal class PdfWriter
    {
        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        static readonly Encoding Ansi = Encoding.GetEncoding(1252, new EncoderReplacementFallback("?"), new DecoderReplacementFallback("?"));
        static readonly string[] BaseFonts =
        {
            "Helvetica", "Helvetica-Bold", "Helvetica-Oblique", "Helvetica-BoldOblique",
            "Times-Roman", "Times-Bold", "Times-Italic", "Times-BoldItalic",
            "Courier", "Courier-Bold", "Courier-Oblique", "Courier-BoldOblique"
        };

        readonly Stream output;
        readonly List<long> offsets = new List<long>();
        readonly Dictionary<Image, int> images = new Dictionary<Image, int>();
        long pos;

        public PdfWriter(Stream s) { output = s; }

        void Raw(string s) { var b = Ansi.GetBytes(s); output.Write(b, 0, b.Length); pos += b.Length; }
        void Raw(byte[] b) { output.Write(b, 0, b.Length); pos += b.Length; }

        int Reserve() { offsets.Add(0); return offsets.Count; }
        void Begin(int id) { offsets[id - 1] = pos; Raw(id + " 0 obj\n"); }
        void End() { Raw("\nendobj\n"); }

        void StreamObj(int id, string dict, byte[] data)
        {
            Begin(id);
            Raw("<< " + dict + " /Length " + data.Length + " >>\nstream\n");
            Raw(data);
            Raw("\nendstream");
            End();
        }

        public void Write(global::DataDynamics.ActiveReports.Document.Document doc)
        {
            Raw("%PDF-1.4\n%\u00e2\u00e3\u00cf\u00d3\n");
            int catalog = Reserve(), pagesId = Reserve();
            var fontIds = new int[BaseFonts.Length];
            for (int i = 0; i < BaseFonts.Length; i++)
            {
                fontIds[i] = Reserve();
                Begin(fontIds[i]);
                Raw("<< /Type /Font /Subtype /Type1 /BaseFont /" + BaseFonts[i] + " /Encoding /WinAnsiEncoding >>");
                End();
            }
            var pageIds = new List<int>();
            foreach (var page in doc.Pages)
            {
                var used = new List<int>();
                string content = Content(page, used);
                int contentId = Reserve();
                StreamObj(contentId, "/Filter /FlateDecode", Zlib(Ansi.GetBytes(content)));
                int pid = Reserve();
                pageIds.Add(pid);
                var res = new StringBuilder("/Font <<");
                for (int i = 0; i < BaseFonts.Length; i++) res.Append(" /F" + i + " " + fontIds[i] + " 0 R");
                res.Append(" >> /XObject <<");
                foreach (int im in used) res.Append(" /Im" + im + " " + im + " 0 R");
                res.Append(" >>");
                Begin(pid);
                Raw("<< /Type /Page /Parent " + pagesId + " 0 R /MediaBox [0 0 " + N(page.Width * 72) + " " + N(page.Height * 72) + "] /Resources << " + res + " >> /Contents " + contentId + " 0 R >>");
                End();
            }
            Begin(pagesId);
            Raw("<< /Type /Pages /Count " + pageIds.Count + " /Kids [" + string.Join(" ", pageIds.ConvertAll(i => i + " 0 R")) + "] >>");
            End();
            Begin(catalog);
            Raw("<< /Type /Catalog /Pages " + pagesId + " 0 R >>");
            End();
            long xref = pos;
            Raw("xref\n0 " + (offsets.Count + 1) + "\n0000000000 65535 f \n");
            foreach (var o in offsets) Raw(o.ToString("0000000000") + " 00000 n \n");
            Raw("trailer\n<< /Size " + (offsets.Count + 1) + " /Root " + catalog + " 0 R >>\nstartxref\n" + xref + "\n%%EOF\n");
            output.Flush();
        }

        static string N(float v) { return Math.Round(v, 3).ToString("0.###", Inv); }

        string Content(Page page, List<int> used)
        {
            var sb = new StringBuilder();
            float ph = page.Height * 72;
            // page coordinates: inches from the top left; PDF: points from the bottom left
            Func<float, string> X = x => N(x * 72);
            Func<float, string> Y = y => N(ph - y * 72);
            foreach (var it in page.Items)
            {
                switch (it)
                {
                    case TextItem t: Text(sb, t, ph); break;
                    case LineItem l:
                        if (l.Style == LineStyle.Transparent) break;
                        sb.Append("q ").Append(Stroke(l.Color, l.Weight, l.Style)).Append(X(l.X)).Append(' ').Append(Y(l.Y)).Append(" m ")
                          .Append(X(l.X2)).Append(' ').Append(Y(l.Y2)).Append(" l S Q\n");
                        break;
                    case BoxItem b:
                        {
                            bool fill = b.Back.A > 0, stroke = b.Style != LineStyle.Transparent;
                            if (!fill && !stroke) break;
                            sb.Append("q ");
                            if (fill) sb.Append(Rgb(b.Back, "rg"));
                            if (stroke) sb.Append(Stroke(b.Line, b.Weight, b.Style));
                            Path(sb, b, ph);
                            sb.Append(fill && stroke ? " B" : fill ? " f" : " S").Append(" Q\n");
                            break;
                        }
                    case ImageItem im:
                        {
                            int id = ImageObj(im.Image);
                            if (!used.Contains(id)) used.Add(id);
                            var r = im.Target();
                            sb.Append("q ");
                            if (im.Back.A > 0) sb.Append(Rgb(im.Back, "rg")).Append(X(im.X)).Append(' ').Append(Y(im.Y + im.H)).Append(' ').Append(N(im.W * 72)).Append(' ').Append(N(im.H * 72)).Append(" re f ");
                            sb.Append(X(im.X)).Append(' ').Append(Y(im.Y + im.H)).Append(' ').Append(N(im.W * 72)).Append(' ').Append(N(im.H * 72)).Append(" re W n ");
                            sb.Append(N(r.Width * 72)).Append(" 0 0 ").Append(N(r.Height * 72)).Append(' ').Append(X(r.X)).Append(' ').Append(Y(r.Y + r.Height)).Append(" cm /Im").Append(id).Append(" Do Q\n");
                            break;
                        }
                }
            }
            return sb.ToString();
        }

        static string Rgb(Color c, string op)
        {
            return N(c.R / 255f) + " " + N(c.G / 255f) + " " + N(c.B / 255f) + " " + op + " ";
        }

        static string Stroke(Color c, float weight, LineStyle s)
        {
            string dash = "";
            float w = Math.Max(weight, 0.5f);
            switch (s)
            {
                case LineStyle.Dash: dash = "[" + N(4 * w) + " " + N(2 * w) + "] 0 d "; break;
                case LineStyle.Dot: dash = "[" + N(w) + " " + N(2 * w) + "] 0 d "; break;
                case LineStyle.DashDot: dash = "[" + N(4 * w) + " " + N(2 * w) + " " + N(w) + " " + N(2 * w) + "] 0 d "; break;
                case LineStyle.DashDotDot: dash = "[" + N(4 * w) + " " + N(2 * w) + " " + N(w) + " " + N(2 * w) + " " + N(w) + " " + N(2 * w) + "] 0 d "; break;
            }
            return Rgb(c, "RG") + N(w) + " w " + dash;
        }

        static void Path(StringBuilder sb, BoxItem b, float ph)
        {
            float x = b.X * 72, y = ph - (b.Y + b.H) * 72, w = b.W * 72, h = b.H * 72;
            const float k = 0.5523f;
            if (b.Shape == ShapeType.Ellipse)
            {
                float rx = w / 2, ry = h / 2, cx = x + rx, cy = y + ry;
                sb.Append(N(cx + rx) + " " + N(cy) + " m ");
                sb.Append(N(cx + rx) + " " + N(cy + ry * k) + " " + N(cx + rx * k) + " " + N(cy + ry) + " " + N(cx) + " " + N(cy + ry) + " c ");
                sb.Append(N(cx - rx * k) + " " + N(cy + ry) + " " + N(cx - rx) + " " + N(cy + ry * k) + " " + N(cx - rx) + " " + N(cy) + " c ");
                sb.Append(N(cx - rx) + " " + N(cy - ry * k) + " " + N(cx - rx * k) + " " + N(cy - ry) + " " + N(cx) + " " + N(cy - ry) + " c ");
                sb.Append(N(cx + rx * k) + " " + N(cy - ry) + " " + N(cx + rx) + " " + N(cy - ry * k) + " " + N(cx + rx) + " " + N(cy) + " c h");
            }
            else if (b.Shape == ShapeType.RoundRect && b.Radius > 0)
            {
                float r = Math.Min(b.Radius * 72, Math.Min(w, h) / 2), c = r * (1 - k);
                sb.Append(N(x + r) + " " + N(y) + " m " + N(x + w - r) + " " + N(y) + " l ");
                sb.Append(N(x + w - c) + " " + N(y) + " " + N(x + w) + " " + N(y + c) + " " + N(x + w) + " " + N(y + r) + " c ");
                sb.Append(N(x + w) + " " + N(y + h - r) + " l ");
                sb.Append(N(x + w) + " " + N(y + h - c) + " " + N(x + w - c) + " " + N(y + h) + " " + N(x + w - r) + " " + N(y + h) + " c ");
                sb.Append(N(x + r) + " " + N(y + h) + " l ");
                sb.Append(N(x + c) + " " + N(y + h) + " " + N(x) + " " + N(y + h - c) + " " + N(x) + " " + N(y + h - r) + " c ");
                sb.Append(N(x) + " " + N(y + r) + " l ");
                sb.Append(N(x) + " " + N(y + c) + " " + N(x + c) + " " + N(y) + " " + N(x + r) + " " + N(y) + " c h");
            }
            else sb.Append(N(x) + " " + N(y) + " " + N(w) + " " + N(h) + " re");
        }

        static int FontIndex(Font f)
        {
            string n = f.FontFamily.Name.ToLowerInvariant();
            int family = n.Contains("courier") || n.Contains("mono") || n.Contains("consol") ? 8
                : n.Contains("times") || n.Contains("serif") && !n.Contains("sans") || n.Contains("georgia") || n.Contains("garamond") ? 4 : 0;
            return family + (f.Bold ? 1 : 0) + (f.Italic ? 2 : 0);
        }

        static void Text(StringBuilder sb, TextItem t, float ph)
        {
            if (t.Back.A > 0)
                sb.Append("q ").Append(Rgb(t.Back, "rg")).Append(N(t.X * 72) + " " + N(ph - (t.Y + t.H) * 72) + " " + N(t.W * 72) + " " + N(t.H * 72) + " re f Q\n");
            if (t.Lines.TrueForAll(string.IsNullOrEmpty)) return;
            float size = t.Font.SizeInPoints;
            // origin of the text's own axes: the box's top left corner, or its bottom left corner when turned
            double a = t.Angle / 10.0 * Math.PI / 180.0, cos = Math.Cos(a), sin = Math.Sin(a);
            float ox = t.X * 72, oy = ph - (t.Angle != 0 ? t.Y + t.H : t.Y) * 72;
            sb.Append("q BT ").Append(Rgb(t.Color, "rg")).Append("/F" + FontIndex(t.Font) + " " + N(size) + " Tf\n");
            for (int i = 0; i < t.Lines.Count; i++)
            {
                if (string.IsNullOrEmpty(t.Lines[i])) continue;
                float lx = t.LineX[i] * 72, ly = -(t.FirstBaseline + i * t.LineHeight) * 72; // along the text's axes (y up)
                double px = ox + lx * cos - ly * sin, py = oy + lx * sin + ly * cos;
                sb.Append(N((float)cos) + " " + N((float)sin) + " " + N((float)-sin) + " " + N((float)cos) + " " + N((float)px) + " " + N((float)py) + " Tm (");
                foreach (byte b in Ansi.GetBytes(t.Lines[i]))
                {
                    if (b == '(' || b == ')' || b == '\\') sb.Append('\\').Append((char)b);
                    else if (b < 32 || b > 126) sb.Append('\\').Append(Convert.ToString(b, 8).PadLeft(3, '0'));
                    else sb.Append((char)b);
                }
                sb.Append(") Tj\n");
                if (t.Font.Underline)
                {
                    float w = Fonts.Width(t.Lines[i], t.Font) * 72;
                    sb.Append("ET ").Append(Rgb(t.Color, "RG")).Append(N(size / 18) + " w ");
                    sb.Append(N((float)px) + " " + N((float)py - size / 9) + " m " + N((float)(px + w * cos)) + " " + N((float)(py - size / 9 + w * sin)) + " l S BT /F" + FontIndex(t.Font) + " " + N(size) + " Tf ").Append(Rgb(t.Color, "rg")).Append('\n');
                }
            }
            sb.Append("ET Q\n");
        }

        int ImageObj(Image img)
        {
            if (images.TryGetValue(img, out int id)) return id;
            id = Reserve();
            images[img] = id;
            int w = Math.Max(1, img.Width), h = Math.Max(1, img.Height);
            var rgb = new byte[w * h * 3];
            using (var bmp = new Bitmap(w, h, PixelFormat.Format24bppRgb))
            {
                using (var g = Graphics.FromImage(bmp)) { g.Clear(Color.White); g.DrawImage(img, 0, 0, w, h); }
                var data = bmp.LockBits(new Rectangle(0, 0, w, h), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb);
                var row = new byte[data.Stride];
                for (int yy = 0; yy < h; yy++)
                {
                    System.Runtime.InteropServices.Marshal.Copy(data.Scan0 + yy * data.Stride, row, 0, data.Stride);
                    for (int xx = 0; xx < w; xx++)
                    {   // BGR in memory
                        rgb[(yy * w + xx) * 3] = row[xx * 3 + 2];
                        rgb[(yy * w + xx) * 3 + 1] = row[xx * 3 + 1];
                        rgb[(yy * w + xx) * 3 + 2] = row[xx * 3];
                    }
                }
                bmp.UnlockBits(data);
            }
            StreamObj(id, "/Type /XObject /Subtype /Image /Width " + w + " /Height " + h + " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /FlateDecode", Zlib(rgb));
            return id;
        }

        /// <summary>zlib stream (RFC 1950) of the data, as FlateDecode expects.</summary>
        static byte[] Zlib(byte[] data)
        {
            using (var ms = new MemoryStream())
            {
                ms.WriteByte(0x78); ms.WriteByte(0x9C);
                using (var z = new DeflateStream(ms, CompressionMode.Compress, true)) z.Write(data, 0, data.Length);
                uint a = 1, b = 0;
                foreach (byte x in data) { a = (a + x) % 65521; b = (b + a) % 65521; }
                uint ad = (b << 16) | a;
                ms.WriteByte((byte)(ad >> 24)); ms.WriteByte((byte)(ad >> 16)); ms.WriteByte((byte)(ad >> 8)); ms.WriteByte((byte)ad);
                return ms.ToArray();
            }
        }
    }
}
