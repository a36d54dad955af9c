// Stand-in for Crystal Reports' report viewer control (CrystalDecisions.Windows.Forms). It renders
// no report: when ReportSource is set it shows, as plain text, the report's name and each parameter
// with the value the program set. The same text is in the viewer's Text and in its child TextBox:
// the first line is the report name, then one line "name = value" per parameter (lines end with CR LF).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;

namespace CrystalDecisions.Windows.Forms
{
    public class CrystalReportViewer : UserControl
    {
        private readonly TextBox shownText = new TextBox();
        private object reportSource;

        public CrystalReportViewer()
        {
            shownText.Multiline = true;
            shownText.ReadOnly = true;
            shownText.WordWrap = false;
            shownText.ScrollBars = ScrollBars.Both;
            shownText.Dock = DockStyle.Fill;
            Controls.Add(shownText);
        }

        public int ActiveViewIndex { get; set; }
        public bool DisplayGroupTree { get; set; }
        public bool DisplayStatusBar { get; set; }
        public string SelectionFormula { get; set; }
        public string ViewTimeSelectionFormula { get; set; }
        public bool ShowRefreshButton { get; set; }

        // Parameter values for the report assigned next to ReportSource.
        public ParameterFields ParameterFieldInfo { get; set; }

        public object ReportSource
        {
            get { return reportSource; }
            set
            {
                reportSource = value;
                ShowReport(value);
            }
        }

        private void ShowReport(object source)
        {
            if (source == null)
            {
                Text = "";
                shownText.Text = "";
                return;
            }

            // The document's own values first, then the viewer's; a name set in both shows the viewer's value.
            var names = new List<string>();
            var values = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            var document = source as ReportDocument;
            if (document != null)
            {
                foreach (KeyValuePair<string, object> p in document.ParameterValues())
                    SetValue(names, values, p.Key, Format(p.Value));
            }
            if (ParameterFieldInfo != null)
            {
                foreach (ParameterField field in ParameterFieldInfo.Items)
                {
                    var parts = new List<string>();
                    foreach (ParameterDiscreteValue v in field.CurrentValues.Items)
                        parts.Add(Format(v.Value));
                    SetValue(names, values, field.ParameterFieldName, string.Join(", ", parts));
                }
            }

            var text = new StringBuilder();
            var report = source as ReportClass;
            text.Append(report != null ? report.ResourceName : Convert.ToString(source, CultureInfo.InvariantCulture));
            foreach (string name in names)
                text.Append("\r\n").Append(name).Append(" = ").Append(values[name]);

            Text = text.ToString();
            shownText.Text = Text;
        }

        private static void SetValue(List<string> names, Dictionary<string, string> values, string name, string value)
        {
            name = name ?? "";
            if (!values.ContainsKey(name))
                names.Add(name);
            values[name] = value;
        }

        private static string Format(object value)
        {
            return Convert.ToString(value, CultureInfo.InvariantCulture) ?? "";
        }
    }
}
