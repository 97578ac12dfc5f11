// Stand-in for CrystalDecisions.Windows.Forms.CrystalReportViewer (Crystal Reports viewer control):
// it renders nothing of a layout; it lists the report's formula fields and each table of the data
// that the code put in the report, so a run can see what would print.
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.ReportSource;

namespace CrystalDecisions.Windows.Forms
{
    public class CrystalReportViewer : UserControl
    {
        private readonly ListView formulas = new ListView();
        private readonly TabControl tables = new TabControl();
        private object reportSource;

        public CrystalReportViewer()
        {
            formulas.Dock = DockStyle.Top;
            formulas.Height = 120;
            formulas.View = View.Details;
            formulas.FullRowSelect = true;
            formulas.Columns.Add("Formula", 160);
            formulas.Columns.Add("Text", 600);
            tables.Dock = DockStyle.Fill;
            Controls.Add(tables);
            Controls.Add(formulas);
        }

        /// <summary>The report shown: a ReportDocument, or an ICachedReport that creates one.</summary>
        public object ReportSource
        {
            get { return reportSource; }
            set { reportSource = value; ShowReport(); }
        }

        private void ShowReport()
        {
            formulas.Items.Clear();
            tables.TabPages.Clear();
            ReportDocument doc = reportSource as ReportDocument;
            if (doc == null && reportSource is ICachedReport cached) doc = cached.CreateReport();
            if (doc == null) return;
            foreach (FormulaFieldDefinition f in doc.DataDefinition.FormulaFields)
                formulas.Items.Add(new ListViewItem(new[] { f.Name, f.Text }));
            foreach (DataTable t in doc.Data.Tables)
            {
                var page = new TabPage(t.TableName + " (" + t.Rows.Count + ")");
                var grid = new DataGridView
                {
                    Dock = DockStyle.Fill,
                    ReadOnly = true,
                    AllowUserToAddRows = false,
                    BackgroundColor = Color.White,
                    DataSource = t
                };
                page.Controls.Add(grid);
                tables.TabPages.Add(page);
            }
        }
    }
}
