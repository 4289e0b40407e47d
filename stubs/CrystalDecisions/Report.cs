// Stand-in for the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine, CrystalDecisions.Shared,
// CrystalDecisions.ReportSource), which can't be had here. It is no renderer of .rpt layouts: a report shows
// plainly what the code handed it (report name, the data source's tables and rows, formula texts, parameter
// values, subreports). PrintToPrinter writes that text, with the printer's name and the copies, as a file in
// the spool folder: the environment variable POS_SPOOL, else the appSetting "SpoolFolder", else the folder
// "spool" beside the program. Only the types and members that the program calls are here.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Configuration;
using System.Data;
using System.Globalization;
using System.IO;
using System.Text;
using System.Threading;
using CrystalDecisions.Shared;

namespace CrystalDecisions.Shared
{
    public enum OpenReportMethod { OpenReportByDefault = 0, OpenReportByTempCopy = 1 }

    public interface IParameterField
    {
        string Name { get; }
    }

    public class RequestContext { }

    /// <summary>Named by the report code-behind classes only in their ToolboxBitmap attribute.</summary>
    public class ExportOptions { }
}

namespace CrystalDecisions.ReportSource
{
    using CrystalDecisions.CrystalReports.Engine;

    public interface ICachedReport
    {
        bool IsCacheable { get; set; }
        bool ShareDBLogonInfo { get; set; }
        TimeSpan CacheTimeOut { get; set; }
        ReportDocument CreateReport();
        string GetCustomizedCacheKey(RequestContext request);
    }

    public static class CachedReportConstants
    {
        public static readonly TimeSpan DEFAULT_TIMEOUT = TimeSpan.FromMinutes(5);
    }
}

namespace CrystalDecisions.CrystalReports.Engine
{
    public class FormulaFieldDefinition
    {
        internal FormulaFieldDefinition(string name) { Name = name; }
        public string Name { get; }
        public string Text { get; set; } = "";
    }

    /// <summary>Formula fields by name; a name that the code sets is added (there is no layout to list them).</summary>
    public class FormulaFieldDefinitions : IEnumerable
    {
        readonly List<FormulaFieldDefinition> items = new List<FormulaFieldDefinition>();
        public FormulaFieldDefinition this[string name]
        {
            get
            {
                var f = items.Find(x => string.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase));
                if (f == null) { f = new FormulaFieldDefinition(name); items.Add(f); }
                return f;
            }
        }
        public int Count => items.Count;
        public IEnumerator GetEnumerator() => items.GetEnumerator();
    }

    public class ParameterFieldDefinition : IParameterField
    {
        internal ParameterFieldDefinition(string name) { Name = name; }
        public string Name { get; }
        public object Value { get; internal set; }
    }

    /// <summary>Parameters in the order that the code first set them.</summary>
    public class ParameterFieldDefinitions : IEnumerable
    {
        readonly List<ParameterFieldDefinition> items = new List<ParameterFieldDefinition>();
        /// <summary>
        /// An index out of range gives null in this stub, unlike the library, which throws.
        /// </summary>
        public ParameterFieldDefinition this[int index] => index >= 0 && index < items.Count ? items[index] : null;
        public ParameterFieldDefinition this[string name]
        {
            get
            {
                var p = items.Find(x => string.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase));
                if (p == null) { p = new ParameterFieldDefinition(name); items.Add(p); }
                return p;
            }
        }
        public int Count => items.Count;
        public IEnumerator GetEnumerator() => items.GetEnumerator();
    }

    public class DataDefinition
    {
        public FormulaFieldDefinitions FormulaFields { get; } = new FormulaFieldDefinitions();
        public ParameterFieldDefinitions ParameterFields { get; } = new ParameterFieldDefinitions();
    }

    public class Section
    {
        internal Section(string name) { Name = name; }
        public string Name { get; }
    }

    public class Sections
    {
        readonly List<Section> items = new List<Section>();
        public Section this[int index]
        {
            // An index past the end adds numbered sections in this stub, where the library throws
            // for a section that the report does not have.
            get
            {
                while (items.Count <= index) items.Add(new Section("Section" + (items.Count + 1)));
                return items[index];
            }
        }
    }

    public class ReportDefinition
    {
        public Sections Sections { get; } = new Sections();
    }

    public class PrintOptions
    {
        /// <summary>Any name is taken: the spool folder stands for every printer.</summary>
        public string PrinterName { get; set; } = "";
    }

    public class Subreports
    {
        readonly List<ReportDocument> items = new List<ReportDocument>();
        /// <summary>
        /// An index or name that the report lacks adds empty subreports in this stub, where the
        /// library throws instead.
        /// </summary>
        public ReportDocument this[int index]
        {
            get
            {
                while (items.Count <= index) items.Add(new ReportDocument { subreportName = "Subreport" + items.Count });
                return items[index];
            }
        }
        public ReportDocument this[string name]
        {
            get
            {
                var r = items.Find(x => string.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase));
                if (r == null) { r = new ReportDocument { subreportName = name }; items.Add(r); }
                return r;
            }
        }
        internal List<ReportDocument> All => items;
    }

    public class ReportDocument : Component
    {
        static int printed;
        object dataSource;
        internal string subreportName;

        public string FileName { get; set; }
        public DataDefinition DataDefinition { get; } = new DataDefinition();
        public ReportDefinition ReportDefinition { get; } = new ReportDefinition();
        public PrintOptions PrintOptions { get; } = new PrintOptions();
        public Subreports Subreports { get; } = new Subreports();

        /// <summary>The layout's name: the file that was loaded, else the report class's name.</summary>
        public virtual string Name
        {
            get
            {
                if (subreportName != null) return subreportName;
                if (!string.IsNullOrEmpty(FileName)) return Path.GetFileNameWithoutExtension(FileName.Replace('\\', '/'));
                return GetType().Name;
            }
        }

        /// <summary>
        /// Load only keeps the name in this stub, unlike the library, which opens the .rpt file and
        /// throws when it cannot be loaded.
        /// </summary>
        public void Load(string filename) { FileName = filename; }
        public void Load(string filename, OpenReportMethod openMethod) { FileName = filename; }
        public void SetDataSource(object dataSource) { this.dataSource = dataSource; }
        /// <summary>
        /// Any name is accepted and added in this stub, where the library throws for a parameter
        /// that the report does not define.
        /// </summary>
        public void SetParameterValue(string name, object val) { DataDefinition.ParameterFields[name].Value = val; }
        /// <summary>
        /// VerifyDatabase, Refresh and Close do nothing in this stub, unlike the library, which
        /// checks the database, refreshes the data and releases the loaded report.
        /// </summary>
        public void VerifyDatabase() { }
        public void Refresh() { }
        public void Close() { }

        /// <summary>Writes the report's text to the spool folder and returns the file's path.</summary>
        public string PrintToPrinter(int nCopies, bool collated, int startPageN, int endPageN)
        {
            string folder = SpoolFolder;
            Directory.CreateDirectory(folder);
            var text = new StringBuilder();
            text.AppendLine("Printer: " + (string.IsNullOrEmpty(PrintOptions.PrinterName) ? "(default)" : PrintOptions.PrinterName));
            text.AppendLine(string.Format("Copies: {0}  Collated: {1}  Pages: {2}-{3}", nCopies, collated, startPageN, endPageN));
            text.Append(Render());
            int n = Interlocked.Increment(ref printed);
            string file = Path.Combine(folder, string.Format("{0:yyyyMMdd-HHmmss-fff}-{1}-{2}.txt", DateTime.Now, n, Safe(Name)));
            File.WriteAllText(file, text.ToString(), new UTF8Encoding(false));
            return file;
        }

        public static string SpoolFolder
        {
            get
            {
                string f = Environment.GetEnvironmentVariable("POS_SPOOL");
                if (string.IsNullOrEmpty(f)) f = ConfigurationManager.AppSettings["SpoolFolder"];
                if (string.IsNullOrEmpty(f)) f = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "spool");
                return f;
            }
        }

        static string Safe(string name)
        {
            foreach (char c in Path.GetInvalidFileNameChars()) name = name.Replace(c, '_');
            return name;
        }

        /// <summary>The plain text of what the code handed the report.</summary>
        public string Render()
        {
            var s = new StringBuilder();
            s.AppendLine("Report: " + Name);
            if (!string.IsNullOrEmpty(FileName)) s.AppendLine("Layout: " + FileName);
            if (DataDefinition.ParameterFields.Count > 0)
            {
                s.AppendLine("Parameters:");
                foreach (ParameterFieldDefinition p in DataDefinition.ParameterFields) s.AppendLine("  " + p.Name + " = " + Cell(p.Value));
            }
            if (DataDefinition.FormulaFields.Count > 0)
            {
                s.AppendLine("Formulas:");
                foreach (FormulaFieldDefinition f in DataDefinition.FormulaFields) s.AppendLine("  " + f.Name + " = " + f.Text);
            }
            RenderData(s, dataSource);
            foreach (var sub in Subreports.All)
            {
                s.AppendLine("--- Subreport " + sub.Name);
                s.Append(sub.Render());
            }
            return s.ToString();
        }

        static void RenderData(StringBuilder s, object data)
        {
            switch (data)
            {
                case null:
                    return;
                case DataSet ds:
                    foreach (DataTable t in ds.Tables) RenderData(s, t);
                    return;
                case DataView v:
                    RenderData(s, v.ToTable());
                    return;
                case DataTable t:
                    s.AppendLine(string.Format("Table: {0} ({1} rows)", t.TableName, t.Rows.Count));
                    var head = new List<string>();
                    foreach (DataColumn c in t.Columns) head.Add(c.ColumnName);
                    s.AppendLine("  " + string.Join(" | ", head));
                    foreach (DataRow r in t.Rows)
                    {
                        var cells = new List<string>();
                        foreach (DataColumn c in t.Columns) cells.Add(r.RowState == DataRowState.Deleted ? "" : Cell(r[c]));
                        s.AppendLine("  " + string.Join(" | ", cells));
                    }
                    return;
                case IEnumerable items when !(data is string):
                    s.AppendLine("Data:");
                    foreach (object o in items) s.AppendLine("  " + Cell(o));
                    return;
                default:
                    s.AppendLine("Data: " + Cell(data));
                    return;
            }
        }

        static string Cell(object v)
        {
            if (v == null || v is DBNull) return "";
            if (v is byte[] b) return "<" + b.Length + " bytes>";
            if (v is DateTime d) return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
            return Convert.ToString(v, CultureInfo.InvariantCulture);
        }
    }

    /// <summary>Base of the report code-behind classes; they override the three resource properties.</summary>
    public class ReportClass : ReportDocument
    {
        public virtual string ResourceName { get => GetType().Name + ".rpt"; set { } }
        public virtual bool NewGenerator { get => true; set { } }
        public virtual string FullResourceName { get => GetType().FullName + ".rpt"; set { } }

        public override string Name => string.IsNullOrEmpty(FileName) && subreportName == null
            ? Path.GetFileNameWithoutExtension(ResourceName) : base.Name;
    }
}
