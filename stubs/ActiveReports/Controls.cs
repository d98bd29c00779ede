// ActiveReports stand-in: the report controls of DataDynamics ActiveReports 6 (TextBox, Label, Line,
// Shape, Picture, CheckBox, RichTextBox, SubReport, ReportInfo, CrossSectionBox, Barcode) and the
// report parameters and calculated fields. Positions and sizes are in inches, as in ActiveReports.
using System;
using System.ComponentModel;
using System.Drawing;
using System.IO;

namespace DataDynamics.ActiveReports
{
    public enum TextAlignment { Left, Center, Right, Justify }
    public enum LineStyle { Transparent, Solid, Dash, Dot, DashDot, DashDotDot }
    public enum ShapeType { Rectangle, Ellipse, RoundRect }
    public enum SizeModes { Clip, Stretch, Zoom }
    public enum SummaryType { None = 0, PageCount = 4 }
    public enum FieldTypeEnum { None, String, Integer, Float, Decimal, Date, Boolean }
    public enum BarCodeStyle { None = 0, Code_128_A = 8, Code_128_B = 9, Code_128_C = 10, Code_128auto = 11, EAN_13 = 18, QRCode = 39 }
    public enum BarCodeCaptionPosition { None = 0, Above = 1, Below = 2 }

    /// <summary>Base of every report control: name, box in inches, visibility and the data field it shows.</summary>
    public abstract class ARControl : Component, ISupportInitialize
    {
        public string Name { get; set; } = "";
        public virtual float Left { get; set; }
        public virtual float Top { get; set; }
        public virtual float Width { get; set; }
        public virtual float Height { get; set; }
        public bool Visible { get; set; } = true;
        public object Tag { get; set; }
        public string DataField { get; set; } = "";
        /// <summary>The section that holds the control (set when the section's Controls receive it).</summary>
        public Section Parent { get; internal set; }

        public PointF Location
        {
            get { return new PointF(Left, Top); }
            set { Left = value.X; Top = value.Y; }
        }
        public SizeF Size
        {
            get { return new SizeF(Width, Height); }
            set { Width = value.Width; Height = value.Height; }
        }

        // The designer brackets its property settings with these; nothing waits for the end here.
        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>Takes the value of DataField from the current record (null when the record has no such column).</summary>
        internal virtual void Bind(object value) { }
    }

    /// <summary>Controls that show text with a style (font, colour, alignment).</summary>
    public abstract class TextControl : ARControl
    {
        internal readonly TextStyle St = new TextStyle();
        string text = "";
        public virtual string Text { get { return text; } set { text = value ?? ""; } }
        public string Style { get { return St.ToCss(); } set { St.Parse(value); } }
        public Font Font { get { return St.GetFont(null); } set { St.SetFont(value); } }
        public Color ForeColor { get { return St.Color ?? Color.Black; } set { St.Color = value; } }
        public Color BackColor { get { return St.BackColor ?? Color.Transparent; } set { St.BackColor = value; } }
        public TextAlignment Alignment { get { return St.Align ?? TextAlignment.Left; } set { St.Align = value; } }
        public bool MultiLine { get; set; } = true;
        public bool WordWrap { get; set; } = true;
        public bool CanGrow { get; set; } = true;
        public bool CanShrink { get; set; }
        public string HyperLink { get; set; } = "";
        /// <summary>Extra space between lines, in points.</summary>
        public float LineSpacing { get; set; }
    }

    public class TextBox : TextControl
    {
        public SummaryType SummaryType { get; set; }
        /// <summary>.NET format of the bound value (for example "HH:mm"); empty prints it as it is.</summary>
        public string OutputFormat { get; set; } = "";
        /// <summary>The raw value bound from DataField.</summary>
        public object Value { get; set; }
        internal override void Bind(object value)
        {
            Value = value;
            if (value == null || value is DBNull) Text = "";
            else if (!string.IsNullOrEmpty(OutputFormat) && value is IFormattable f) Text = f.ToString(OutputFormat, System.Globalization.CultureInfo.CurrentCulture);
            else Text = Convert.ToString(value);
        }
    }

    public class Label : TextControl
    {
        /// <summary>Rotation of the text in tenths of a degree, counter-clockwise (900 = upwards).</summary>
        public int Angle { get; set; }
    }

    /// <summary>Shows "{PageNumber}" and "{PageCount}" of FormatString.</summary>
    public class ReportInfo : TextControl
    {
        public string FormatString { get; set; } = "{PageNumber}";
    }

    public class CheckBox : TextControl
    {
        public bool Checked { get; set; }
        internal override void Bind(object value)
        {
            if (value == null || value is DBNull) Checked = false;
            else if (value is bool b) Checked = b;
            else if (value is string s) Checked = s == "1" || s.Equals("true", StringComparison.OrdinalIgnoreCase) || s.Equals("-1");
            else Checked = Convert.ToDouble(value) != 0;
        }
    }

    public class RichTextBox : TextControl
    {
        string rtf;
        /// <summary>The rich text; the report prints its plain text.</summary>
        public string RTF
        {
            get { return rtf; }
            set { rtf = value; base.Text = RtfText.ToPlain(value); }
        }
        public override string Text { get { return base.Text; } set { rtf = null; base.Text = value; } }
        /// <summary>Replaces [FieldName] in the text with the field of the current record.</summary>
        public bool AutoReplaceFields { get; set; }
        internal override void Bind(object value)
        {
            string s = value == null || value is DBNull ? "" : Convert.ToString(value);
            if (s.TrimStart().StartsWith("{\\rtf", StringComparison.Ordinal)) RTF = s; else Text = s;
        }
    }

    public class Line : ARControl
    {
        public float X1 { get; set; }
        public float Y1 { get; set; }
        public float X2 { get; set; }
        public float Y2 { get; set; }
        public Color LineColor { get; set; } = Color.Black;
        public LineStyle LineStyle { get; set; } = LineStyle.Solid;
        /// <summary>Pen width in points.</summary>
        public float LineWeight { get; set; } = 1f;
        // The box of a line is the box of its two ends; moving or sizing it moves the ends.
        public override float Left { get { return Math.Min(X1, X2); } set { float d = value - Left; X1 += d; X2 += d; } }
        public override float Top { get { return Math.Min(Y1, Y2); } set { float d = value - Top; Y1 += d; Y2 += d; } }
        public override float Width
        {
            get { return Math.Abs(X2 - X1); }
            set { if (X2 >= X1) X2 = X1 + value; else X1 = X2 + value; }
        }
        public override float Height
        {
            get { return Math.Abs(Y2 - Y1); }
            set { if (Y2 >= Y1) Y2 = Y1 + value; else Y1 = Y2 + value; }
        }
    }

    public class Shape : ARControl
    {
        public ShapeType Style { get; set; } = ShapeType.Rectangle;
        /// <summary>Corner radius of RoundRect, in inches.</summary>
        public float RoundingRadius { get; set; }
        public Color LineColor { get; set; } = Color.Black;
        public LineStyle LineStyle { get; set; } = LineStyle.Solid;
        public float LineWeight { get; set; } = 1f;
        public Color BackColor { get; set; } = Color.Transparent;
    }

    /// <summary>A box drawn from a header section down to the matching footer section.</summary>
    public class CrossSectionBox : ARControl
    {
        /// <summary>Right edge, inches.</summary>
        public float Right { get; set; }
        /// <summary>Bottom edge, measured from the top of the footer section, inches.</summary>
        public float Bottom { get; set; }
        public Color LineColor { get; set; } = Color.Black;
        public float LineWeight { get; set; } = 1f;
        /// <summary>Corner radius in points.</summary>
        public int Radius { get; set; }
        public override float Width { get { return Right - Left; } set { Right = Left + value; } }
    }

    public class Picture : ARControl
    {
        Image image;
        public SizeModes SizeMode { get; set; } = SizeModes.Clip;
        public Color BackColor { get; set; } = Color.Transparent;
        public Color LineColor { get; set; } = Color.Black;
        public string HyperLink { get; set; } = "";
        public Image Image { get { return image; } set { image = value; } }
        /// <summary>The image as a stream (as the designer stores it); null leaves the picture blank.</summary>
        public Stream ImageData
        {
            get
            {
                if (image == null) return null;
                var ms = new MemoryStream();
                image.Save(ms, System.Drawing.Imaging.ImageFormat.Png);
                ms.Position = 0;
                return ms;
            }
            set { image = value == null ? null : Image.FromStream(value); }
        }
        public void ResetImage() { image = null; }
        internal override void Bind(object value)
        {
            if (value is byte[] b && b.Length > 0) image = Image.FromStream(new MemoryStream(b));
            else if (value is Image i) image = i;
            else image = null;
        }
    }

    public class Barcode : ARControl
    {
        public BarCodeStyle Style { get; set; } = BarCodeStyle.Code_128auto;
        public string Text { get; set; } = "";
        public Font Font { get; set; } = new Font("Courier New", 8f);
        public Color ForeColor { get; set; } = Color.Black;
        public BarCodeCaptionPosition CaptionPosition { get; set; } = BarCodeCaptionPosition.None;
        public QRCodeOptions QRCode { get; } = new QRCodeOptions();
        internal override void Bind(object value) { Text = value == null || value is DBNull ? "" : Convert.ToString(value); }
    }

    public class QRCodeOptions
    {
        /// <summary>Character encoding of the QR code text (UTF-8 when not set).</summary>
        public System.Text.Encoding Encoding { get; set; }
    }

    /// <summary>Prints another report inside a section, where the section is printed.</summary>
    public class SubReport : ARControl
    {
        public ActiveReport Report { get; set; }
        public bool CloseBorder { get; set; }
        public bool CanGrow { get; set; } = true;
        public bool CanShrink { get; set; }
    }

    public class Parameter
    {
        public enum DataType { String, Date, Boolean }
        object value;
        public string Key { get; set; } = "";
        public DataType Type { get; set; }
        public string DefaultValue { get; set; } = "";
        public string Prompt { get; set; } = "";
        public bool PromptUser { get; set; }
        public bool QueryCreated { get; set; }
        public object Tag { get; set; }
        /// <summary>The value given by the caller, else DefaultValue.</summary>
        public object Value { get { return value ?? DefaultValue; } set { this.value = value; } }
    }

    /// <summary>A calculated field: a record field that the data source does not have (its DefaultValue).</summary>
    public class Field
    {
        public string Name { get; set; } = "";
        public object DefaultValue { get; set; }
        public FieldTypeEnum FieldType { get; set; }
        public string Formula { get; set; }
        public object Tag { get; set; }
        public object Value { get; set; }
    }
}
