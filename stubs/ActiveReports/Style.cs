// ActiveReports stand-in: the CSS-like style strings of ActiveReports controls ("font-size: 8pt;
// text-align: right; ...") and the report style sheet (DDCssLib.StyleSheetRule, rule "Normal" is the
// default of every control).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;

namespace DataDynamics.ActiveReports
{
    internal class TextStyle
    {
        public string Family;
        public float? Size;
        public bool? Bold, Italic, Underline, Strike;
        public Color? Color, BackColor;
        public TextAlignment? Align;
        public string VAlign;
        public bool? NoWrap;
        readonly List<string> other = new List<string>();

        public void Parse(string css)
        {
            Family = null; Size = null; Bold = Italic = Underline = Strike = null; Color = BackColor = null;
            Align = null; VAlign = null; NoWrap = null; other.Clear();
            if (string.IsNullOrEmpty(css)) return;
            foreach (var part in css.Split(';'))
            {
                int c = part.IndexOf(':');
                if (c < 0) continue;
                string k = part.Substring(0, c).Trim().ToLowerInvariant(), v = part.Substring(c + 1).Trim();
                string lv = v.ToLowerInvariant();
                switch (k)
                {
                    case "font-family": Family = v.Trim('\'', '"'); break;
                    case "font-size":
                        float f;
                        if (float.TryParse(lv.Replace("pt", "").Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, out f)) Size = f;
                        break;
                    case "font-weight": Bold = lv == "bold" || lv == "bolder" || (int.TryParse(lv, out int w) && w >= 600); break;
                    case "font-style": Italic = lv == "italic" || lv == "oblique"; break;
                    case "text-decoration": Underline = lv.Contains("underline"); Strike = lv.Contains("line-through"); break;
                    case "color": Color = ParseColor(v); break;
                    case "background-color": BackColor = ParseColor(v); break;
                    case "text-align":
                        Align = lv == "right" ? TextAlignment.Right : lv == "center" ? TextAlignment.Center : lv == "justify" ? TextAlignment.Justify : TextAlignment.Left;
                        break;
                    case "vertical-align": VAlign = lv; break;
                    case "white-space": NoWrap = lv == "nowrap"; break;
                    default: other.Add(k + ": " + v); break;
                }
            }
        }

        static Color? ParseColor(string v)
        {
            try { return ColorTranslator.FromHtml(v.Trim()); } catch { return null; }
        }

        public string ToCss()
        {
            var l = new List<string>();
            if (Family != null) l.Add("font-family: " + Family);
            if (Size != null) l.Add("font-size: " + Size.Value.ToString(CultureInfo.InvariantCulture) + "pt");
            if (Bold != null) l.Add("font-weight: " + (Bold.Value ? "bold" : "normal"));
            if (Italic != null) l.Add("font-style: " + (Italic.Value ? "italic" : "normal"));
            if (Underline != null || Strike != null)
                l.Add("text-decoration: " + (Underline == true ? "underline" : Strike == true ? "line-through" : "none"));
            if (Color != null) l.Add("color: " + ColorTranslator.ToHtml(Color.Value));
            if (BackColor != null) l.Add("background-color: " + ColorTranslator.ToHtml(BackColor.Value));
            if (Align != null) l.Add("text-align: " + Align.Value.ToString().ToLowerInvariant());
            if (VAlign != null) l.Add("vertical-align: " + VAlign);
            if (NoWrap != null) l.Add("white-space: " + (NoWrap.Value ? "nowrap" : "normal"));
            l.AddRange(other);
            return string.Join("; ", l);
        }

        /// <summary>The font of this style, the missing parts taken from the default style.</summary>
        public Font GetFont(TextStyle dflt)
        {
            string fam = Family ?? dflt?.Family ?? "Arial";
            float size = Size ?? dflt?.Size ?? 10f;
            var fs = FontStyle.Regular;
            if (Bold ?? dflt?.Bold ?? false) fs |= FontStyle.Bold;
            if (Italic ?? dflt?.Italic ?? false) fs |= FontStyle.Italic;
            if (Underline ?? dflt?.Underline ?? false) fs |= FontStyle.Underline;
            if (Strike ?? dflt?.Strike ?? false) fs |= FontStyle.Strikeout;
            return new Font(fam, size <= 0 ? 10f : size, fs, GraphicsUnit.Point);
        }

        public void SetFont(Font f)
        {
            if (f == null) return;
            Family = f.FontFamily.Name; Size = f.SizeInPoints;
            Bold = f.Bold; Italic = f.Italic; Underline = f.Underline; Strike = f.Strikeout;
        }
    }

    public class StyleSheet
    {
        readonly List<DDCssLib.StyleSheetRule> rules = new List<DDCssLib.StyleSheetRule>();
        public void Add(DDCssLib.StyleSheetRule rule) { rules.RemoveAll(r => string.Equals(r.Name, rule.Name, StringComparison.OrdinalIgnoreCase)); rules.Add(rule); }
        public int Count => rules.Count;
        public DDCssLib.StyleSheetRule this[string name] => rules.Find(r => string.Equals(r.Name, name, StringComparison.OrdinalIgnoreCase));

        /// <summary>The "Normal" rule: the default style of the report's controls.</summary>
        internal TextStyle Normal()
        {
            var t = new TextStyle();
            var r = this["Normal"];
            if (r != null) t.Parse(r.Text);
            return t;
        }
    }
}

namespace DDCssLib
{
    /// <summary>One named rule of a report style sheet; Parent names the rule it is based on.</summary>
    public class StyleSheetRule
    {
        public StyleSheetRule(string text, string name) : this(text, name, null) { }
        public StyleSheetRule(string text, string name, string parent) { Text = text; Name = name; Parent = parent; }
        public string Text { get; set; }
        public string Name { get; set; }
        public string Parent { get; set; }
    }
}
