// Stand-in for Excel automation (Microsoft.Office.Interop.Excel), which needs Excel through COM. It keeps the
// workbook's cells in memory and SaveAs writes a real file: a .csv name gets comma-separated text, any other
// name (.xlsx, .xls) an Office Open XML workbook through the DocumentFormat.OpenXml package (there is no
// writer of the old binary .xls here; Excel opens such a file after a warning). Number formats decide how a
// date is written and "@" keeps a value as text; bold, alignment and column widths are taken and not written.
// Application carries the ProgId "Excel.Application" so that CreateObject can find it. Only the types and
// members that the program calls are here.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text;
using DocumentFormat.OpenXml.Packaging;
using X = DocumentFormat.OpenXml.Spreadsheet;

namespace Microsoft.Office.Interop.Excel
{
    public enum XlHAlign { xlHAlignCenter = -4108, xlHAlignRight = -4152 }

    [ComVisible(true), ProgId("Excel.Application")]
    public class Application
    {
        public Application() { Workbooks = new Workbooks(); }
        public Workbooks Workbooks { get; }
        /// <summary>The cells of the active sheet of the last workbook added.</summary>
        public Range Cells => ActiveWorksheet.Cells;
        public Range Columns => ActiveWorksheet.Columns;
        public bool DisplayAlerts { get; set; }
        /// <summary>
        /// Quit does nothing in this stub, unlike Excel's Quit, which shuts the Excel application
        /// down.
        /// </summary>
        public void Quit() { }

        Worksheet ActiveWorksheet => (Worksheet)(Workbooks.Last ?? throw new InvalidOperationException("No workbook is open.")).ActiveSheet;
    }

    public class Workbooks
    {
        readonly List<Workbook> books = new List<Workbook>();
        /// <summary>
        /// The Template argument is ignored in this stub, where Excel would base the new workbook
        /// on it.
        /// </summary>
        public Workbook Add(object Template = null)
        {
            var b = new Workbook();
            books.Add(b);
            return b;
        }
        internal Workbook Last => books.LastOrDefault(b => !b.Closed);
    }

    public class Workbook
    {
        readonly List<Worksheet> sheets = new List<Worksheet> { new Worksheet("Sheet1") };
        public Workbook() { Sheets = new Sheets(sheets); }
        internal bool Closed;
        /// <summary>
        /// This is always the first sheet in this stub, while in Excel it is the sheet that is
        /// currently selected.
        /// </summary>
        public object ActiveSheet => sheets[0];
        public Sheets Sheets { get; }
        /// <summary>
        /// SaveChanges is ignored and nothing is written in this stub, where in Excel a value of
        /// true saves the workbook before it closes.
        /// </summary>
        public void Close(object SaveChanges = null) { Closed = true; }

        /// <summary>
        /// The format follows only the extension in this stub, while Excel takes it from the
        /// FileFormat argument. An existing file is also replaced without the prompt that Excel
        /// shows when DisplayAlerts is true.
        /// </summary>
        public void SaveAs(object Filename)
        {
            string path = Convert.ToString(Filename, CultureInfo.InvariantCulture);
            if (string.Equals(Path.GetExtension(path), ".csv", StringComparison.OrdinalIgnoreCase))
                File.WriteAllText(path, sheets[0].ToCsv(), new UTF8Encoding(false));
            else
                WriteOpenXml(path);
        }

        void WriteOpenXml(string path)
        {
            using (var doc = SpreadsheetDocument.Create(path, DocumentFormat.OpenXml.SpreadsheetDocumentType.Workbook))
            {
                var wbp = doc.AddWorkbookPart();
                wbp.Workbook = new X.Workbook();
                var list = wbp.Workbook.AppendChild(new X.Sheets());
                uint id = 1;
                foreach (var sheet in sheets)
                {
                    var wsp = wbp.AddNewPart<WorksheetPart>();
                    var ws = new X.Worksheet();
                    if (sheet.DisplayRightToLeft)
                        ws.Append(new X.SheetViews(new X.SheetView { RightToLeft = true, WorkbookViewId = 0U }));
                    ws.Append(sheet.ToSheetData());
                    wsp.Worksheet = ws;
                    list.Append(new X.Sheet { Id = wbp.GetIdOfPart(wsp), SheetId = id++, Name = sheet.Name });
                }
            }
        }
    }

    public class Sheets
    {
        readonly List<Worksheet> sheets;
        internal Sheets(List<Worksheet> sheets) { this.sheets = sheets; }
        /// <summary>A sheet by its name or its 1-based position.</summary>
        public object this[object Index]
        {
            get
            {
                if (Index is string name)
                    return sheets.FirstOrDefault(s => string.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase))
                        ?? throw new COMException("No sheet named " + name);
                return sheets[Convert.ToInt32(Index, CultureInfo.InvariantCulture) - 1];
            }
        }
    }

    public class Worksheet
    {
        internal const int MaxRow = 1048576, MaxCol = 16384;
        internal readonly SortedDictionary<(int Row, int Col), object> Values = new SortedDictionary<(int, int), object>();
        internal readonly List<(int R1, int C1, int R2, int C2, string Format)> Formats = new List<(int, int, int, int, string)>();

        internal Worksheet(string name) { Name = name; }
        public string Name { get; set; }
        public bool DisplayRightToLeft { get; set; }
        public Range Cells => new Range(this, 1, 1, MaxRow, MaxCol, false);
        public Range Columns => new Range(this, 1, 1, MaxRow, MaxCol, true);

        /// <summary>A range by A1 address ("A1", "A1:N1").</summary>
        public Range Range(object Cell1, object Cell2 = null)
        {
            string a = Convert.ToString(Cell1, CultureInfo.InvariantCulture);
            if (Cell2 != null) a += ":" + Convert.ToString(Cell2, CultureInfo.InvariantCulture);
            string[] parts = a.Split(':');
            var (r1, c1) = ParseA1(parts[0]);
            var (r2, c2) = parts.Length > 1 ? ParseA1(parts[1]) : (r1, c1);
            return new Range(this, Math.Min(r1, r2), Math.Min(c1, c2), Math.Max(r1, r2), Math.Max(c1, c2), false);
        }

        static (int, int) ParseA1(string a)
        {
            a = a.Trim().Replace("$", "").ToUpperInvariant();
            int i = 0, col = 0;
            while (i < a.Length && a[i] >= 'A' && a[i] <= 'Z') col = col * 26 + (a[i++] - 'A' + 1);
            if (col == 0 || i == a.Length || !int.TryParse(a.Substring(i), out int row) || row < 1) throw new COMException("Bad cell address " + a);
            return (row, col);
        }

        internal string FormatOf(int r, int c)
        {
            for (int i = Formats.Count - 1; i >= 0; i--)
            {
                var f = Formats[i];
                if (r >= f.R1 && r <= f.R2 && c >= f.C1 && c <= f.C2) return f.Format;
            }
            return null;
        }

        internal string Text(int r, int c, object v)
        {
            string fmt = FormatOf(r, c);
            if (v is DateTime d)
                return d.ToString(fmt != null && fmt != "@" && fmt.IndexOfAny(new[] { 'd', 'y' }) >= 0 ? fmt : "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
            return Convert.ToString(v, CultureInfo.InvariantCulture);
        }

        internal string ToCsv()
        {
            var s = new StringBuilder();
            foreach (var row in Values.GroupBy(kv => kv.Key.Row))
            {
                int maxCol = row.Max(kv => kv.Key.Col);
                var cells = new string[maxCol];
                foreach (var kv in row)
                {
                    string t = Text(kv.Key.Row, kv.Key.Col, kv.Value);
                    cells[kv.Key.Col - 1] = t.IndexOfAny(new[] { ',', '"', '\r', '\n' }) >= 0 ? "\"" + t.Replace("\"", "\"\"") + "\"" : t;
                }
                s.Append(string.Join(",", cells)).Append("\r\n");
            }
            return s.ToString();
        }

        internal X.SheetData ToSheetData()
        {
            var data = new X.SheetData();
            foreach (var row in Values.GroupBy(kv => kv.Key.Row))
            {
                var xr = new X.Row { RowIndex = (uint)row.Key };
                foreach (var kv in row)
                {
                    var cell = new X.Cell { CellReference = ColumnName(kv.Key.Col) + kv.Key.Row };
                    object v = kv.Value;
                    bool text = FormatOf(kv.Key.Row, kv.Key.Col) == "@";
                    if (!text && (v is int || v is long || v is short || v is byte || v is decimal || v is double || v is float))
                        cell.CellValue = new X.CellValue(Convert.ToString(v, CultureInfo.InvariantCulture));
                    else if (!text && v is bool b)
                    {
                        cell.DataType = X.CellValues.Boolean;
                        cell.CellValue = new X.CellValue(b ? "1" : "0");
                    }
                    else
                    {
                        cell.DataType = X.CellValues.InlineString;
                        cell.InlineString = new X.InlineString(new X.Text(Text(kv.Key.Row, kv.Key.Col, v)));
                    }
                    xr.Append(cell);
                }
                data.Append(xr);
            }
            return data;
        }

        static string ColumnName(int c)
        {
            string s = "";
            for (; c > 0; c = (c - 1) / 26) s = (char)('A' + (c - 1) % 26) + s;
            return s;
        }
    }

    /// <summary>A rectangle of cells of one sheet (rows and columns 1-based).</summary>
    public class Range
    {
        readonly Worksheet sheet;
        readonly int r1, c1, r2, c2;
        readonly bool byColumns;

        internal Range(Worksheet sheet, int r1, int c1, int r2, int c2, bool byColumns)
        {
            this.sheet = sheet; this.r1 = r1; this.c1 = c1; this.r2 = r2; this.c2 = c2; this.byColumns = byColumns;
            Font = new Font();
        }

        /// <summary>In a Columns range, the n-th column; otherwise the n-th row's first cell.</summary>
        public object this[object RowIndex]
        {
            get
            {
                int n = Convert.ToInt32(RowIndex, CultureInfo.InvariantCulture);
                return byColumns ? new Range(sheet, r1, c1 + n - 1, r2, c1 + n - 1, false) : new Range(sheet, r1 + n - 1, c1, r1 + n - 1, c1, false);
            }
        }

        /// <summary>Get: the cell at (row, column) of this range. Set: that cell's value.</summary>
        public object this[object RowIndex, object ColumnIndex]
        {
            get
            {
                var (r, c) = Cell(RowIndex, ColumnIndex);
                return new Range(sheet, r, c, r, c, false);
            }
            set
            {
                var (r, c) = Cell(RowIndex, ColumnIndex);
                Put(r, c, value is Range other ? other.Value : value);
            }
        }

        (int, int) Cell(object row, object col) =>
            (r1 + Convert.ToInt32(row, CultureInfo.InvariantCulture) - 1, c1 + Convert.ToInt32(col, CultureInfo.InvariantCulture) - 1);

        void Put(int r, int c, object v)
        {
            if (r < 1 || c < 1 || r > Worksheet.MaxRow || c > Worksheet.MaxCol) throw new COMException("Cell out of the sheet");
            if (v == null || v is DBNull || (v is string s && s.Length == 0)) sheet.Values.Remove((r, c));
            else sheet.Values[(r, c)] = v;
        }

        /// <summary>The value of the range's first cell; setting it fills every cell of the range.</summary>
        public object Value
        {
            // For a range of several cells Excel returns a two-dimensional array of values, while
            // this stub returns only the first cell's value.
            get => sheet.Values.TryGetValue((r1, c1), out object v) ? v : null;
            set
            {
                // A fill of more than a million cells throws in this stub, while Excel fills whole
                // columns without such a limit.
                if ((long)(r2 - r1 + 1) * (c2 - c1 + 1) > 1000000) throw new NotSupportedException("Range too large to fill");
                for (int r = r1; r <= r2; r++)
                    for (int c = c1; c <= c2; c++) Put(r, c, value);
            }
        }

        public object NumberFormat
        {
            // A cell with no format gives null in this stub, where Excel gives "General".
            get => sheet.FormatOf(r1, c1);
            set => sheet.Formats.Add((r1, c1, r2, c2, Convert.ToString(value, CultureInfo.InvariantCulture)));
        }

        public object HorizontalAlignment { get; set; }
        public Font Font { get; }
        public Range EntireColumn => new Range(sheet, 1, c1, Worksheet.MaxRow, c2, true);
        /// <summary>
        /// AutoFit does nothing in this stub, unlike Excel, which sizes the columns to fit their
        /// contents.
        /// </summary>
        public object AutoFit() => true;
    }

    public class Font
    {
        public object Bold { get; set; }
    }
}
