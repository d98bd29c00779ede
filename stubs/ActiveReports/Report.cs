// ActiveReports stand-in: the report class (DataDynamics.ActiveReports.ActiveReport) that every
// BelneNix report derives from, its sections, page settings and collections. Run() lays the report
// out (Engine.cs) into Document.Pages.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;

namespace DataDynamics.ActiveReports
{
    public class ActiveReport : Component, ISupportInitialize
    {
        public ActiveReport()
        {
            Sections = new SectionCollection();
            Document = new global::DataDynamics.ActiveReports.Document.Document("ARNet Document");
        }

        public SectionCollection Sections { get; }
        public PageSettings PageSettings { get; } = new PageSettings();
        /// <summary>Width of the printed area, inches.</summary>
        public float PrintWidth { get; set; } = 6.5f;
        /// <summary>False for a report that is only used as a sub-report.</summary>
        public bool MasterReport { get; set; } = true;
        public string ScriptLanguage { get; set; } = "VB.NET";
        /// <summary>An IDataReader, a DataTable/DataView or an OleDBDataSource; null prints Detail once.</summary>
        public object DataSource { get; set; }
        public StyleSheet StyleSheet { get; } = new StyleSheet();
        public ParameterCollection Parameters { get; } = new ParameterCollection();
        public FieldCollection CalculatedFields { get; } = new FieldCollection();
        public global::DataDynamics.ActiveReports.Document.Document Document { get; private set; }
        /// <summary>Number of the page being laid out (1 = first).</summary>
        public int PageNumber { get; internal set; }
        /// <summary>Stops the report after this many pages (0 = no limit).</summary>
        public int MaxPages { get; set; }

        public static float CmToInch(float cm) { return cm / 2.54f; }
        public static float InchToCm(float inch) { return inch * 2.54f; }

        public event EventHandler ReportStart;
        public event EventHandler ReportEnd;
        public event EventHandler PageStart;

        internal void OnReportStart() { ReportStart?.Invoke(this, EventArgs.Empty); }
        internal void OnReportEnd() { ReportEnd?.Invoke(this, EventArgs.Empty); }
        internal void OnPageStart() { PageStart?.Invoke(this, EventArgs.Empty); }

        // The designer brackets its property settings with these; nothing waits for the end here.
        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>Runs the report: its events, its data and its sections, into Document.Pages.</summary>
        public void Run() { Run(false); }

        public void Run(bool syncDocument)
        {
            Document = new global::DataDynamics.ActiveReports.Document.Document(Document?.Name ?? "ARNet Document");
            new Engine(this).RunMaster();
        }
    }

    public class PageMargins
    {
        public float Top { get; set; } = 1f;
        public float Bottom { get; set; } = 1f;
        public float Left { get; set; } = 1f;
        public float Right { get; set; } = 1f;
    }

    public class PageSettings
    {
        /// <summary>True: paper of PaperKind (A4 when unknown); False: PaperWidth x PaperHeight.</summary>
        public bool DefaultPaperSize { get; set; } = true;
        public PageMargins Margins { get; } = new PageMargins();
        public float PaperHeight { get; set; } = 11.69291f;
        public float PaperWidth { get; set; } = 8.267716f;
        public PaperKind PaperKind { get; set; } = PaperKind.A4;
        public float Gutter { get; set; }
        public global::DataDynamics.ActiveReports.Document.PageOrientation Orientation { get; set; }

        /// <summary>Paper size in inches, after orientation.</summary>
        internal SizeF PaperSize()
        {
            float w = PaperWidth, h = PaperHeight;
            if (DefaultPaperSize)
            {
                switch (PaperKind)
                {
                    case PaperKind.A5: w = 5.826772f; h = 8.267716f; break;
                    case PaperKind.A3: w = 11.69291f; h = 16.53543f; break;
                    case PaperKind.Letter: w = 8.5f; h = 11f; break;
                    case PaperKind.Legal: w = 8.5f; h = 14f; break;
                    default: w = 8.267716f; h = 11.69291f; break;
                }
            }
            bool land = Orientation == global::DataDynamics.ActiveReports.Document.PageOrientation.Landscape;
            if (land && w < h || !land && Orientation == global::DataDynamics.ActiveReports.Document.PageOrientation.Portrait && w > h)
                return new SizeF(h, w);
            return new SizeF(w, h);
        }
    }

    public abstract class Section
    {
        protected Section() { Controls = new ControlCollection(this); }
        public string Name { get; set; } = "";
        /// <summary>Height in inches.</summary>
        public float Height { get; set; }
        public bool Visible { get; set; } = true;
        public bool CanGrow { get; set; } = true;
        public bool CanShrink { get; set; }
        public bool KeepTogether { get; set; }
        public Color BackColor { get; set; } = Color.Transparent;
        public object Tag { get; set; }
        public ControlCollection Controls { get; }

        /// <summary>Raised each time the section is laid out, after the record's fields are bound.</summary>
        public event EventHandler Format;
        /// <summary>Raised after Format, just before the section is put on the page.</summary>
        public event EventHandler BeforePrint;
        internal void OnFormat() { Format?.Invoke(this, EventArgs.Empty); }
        internal void OnBeforePrint() { BeforePrint?.Invoke(this, EventArgs.Empty); }
    }

    public class ReportHeader : Section { }
    public class ReportFooter : Section { public bool PrintAtBottom { get; set; } }
    public class PageHeader : Section { }
    public class PageFooter : Section { }
    public class GroupHeader : Section
    {
        /// <summary>A new group starts when this field changes; empty = one group for all records.</summary>
        public string DataField { get; set; } = "";
    }
    public class GroupFooter : Section { public bool PrintAtBottom { get; set; } }
    public class Detail : Section
    {
        public float ColumnSpacing { get; set; }
        /// <summary>Fills the rest of the last page with empty detail rows.</summary>
        public bool RepeatToFill { get; set; }
    }

    public class ControlCollection : IEnumerable<ARControl>
    {
        readonly List<ARControl> list = new List<ARControl>();
        readonly Section owner;
        internal ControlCollection(Section owner) { this.owner = owner; }
        public void Add(ARControl c) { if (c == null) return; c.Parent = owner; list.Add(c); }
        public void AddRange(ARControl[] cs) { foreach (var c in cs) Add(c); }
        public void Remove(ARControl c) { list.Remove(c); }
        public int Count => list.Count;
        public ARControl this[int i] => list[i];
        public ARControl this[string name] => list.Find(c => string.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase));
        public IEnumerator<ARControl> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    public class SectionCollection : IEnumerable<Section>
    {
        readonly List<Section> list = new List<Section>();
        public void Add(Section s) { list.Add(s); }
        public int Count => list.Count;
        public Section this[int i] => list[i];
        public Section this[string name] => list.Find(s => string.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase));
        public IEnumerator<Section> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    public class ParameterCollection : IEnumerable<Parameter>
    {
        readonly List<Parameter> list = new List<Parameter>();
        public void Add(Parameter p) { list.Add(p); }
        public void AddRange(Parameter[] ps) { list.AddRange(ps); }
        public int Count => list.Count;
        public Parameter this[int i] => list[i];
        public Parameter this[string key] => list.Find(p => string.Equals(p.Key, key, StringComparison.OrdinalIgnoreCase));
        public IEnumerator<Parameter> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    public class FieldCollection : IEnumerable<Field>
    {
        readonly List<Field> list = new List<Field>();
        public void Add(Field f) { list.Add(f); }
        public int Count => list.Count;
        public Field this[int i] => list[i];
        public Field this[string name] => list.Find(f => string.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase));
        public IEnumerator<Field> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }
}
