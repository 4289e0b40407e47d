// Stand-in for the Crystal Reports viewer (CrystalDecisions.Windows.Forms.CrystalReportViewer): a UserControl
// that shows, as read-only text, what the report that it is given holds (see Report.cs), under a toolbar whose
// Print button prints that report as the viewer's own print button does (to the spool folder).
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;

namespace CrystalDecisions.Windows.Forms
{
    public class CrystalReportViewer : UserControl
    {
        readonly TextBox text = new TextBox { Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Both, WordWrap = false, Dock = DockStyle.Fill };
        object reportSource;

        public CrystalReportViewer()
        {
            Controls.Add(text);
            var bar = new ToolStrip { Dock = DockStyle.Top, Name = "toolbar" };
            bar.Items.Add("Print", null, (s, e) => (reportSource as ReportDocument)?.PrintToPrinter(1, true, 0, 0));
            Controls.Add(bar);
        }

        public object ReportSource
        {
            get => reportSource;
            set
            {
                reportSource = value;
                text.Text = (value is ReportDocument r ? r.Render() : value?.ToString() ?? "").Replace("\n", "\r\n").Replace("\r\r", "\r");
            }
        }

        public int ActiveViewIndex { get; set; } = -1;
        public string SelectionFormula { get; set; } = "";
        public string ViewTimeSelectionFormula { get; set; } = "";
    }
}
