// Stand-in for CrystalDecisions.CrystalReports.Engine (Crystal Reports runtime): a report document
// that keeps the data source and the formula fields' texts that the code sets, so that the viewer
// (CrystalReportViewer) can show what would print. No .rpt layout is read.
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class ReportDocument : Component
    {
        private readonly DataDefinition dataDefinition = new DataDefinition();
        private readonly ReportDefinition reportDefinition = new ReportDefinition();

        /// <summary>The tables handed to SetDataSource (a DataSet gives all its tables).</summary>
        public DataSet Data { get; } = new DataSet("Report");

        public DataDefinition DataDefinition { get { return dataDefinition; } }
        public ReportDefinition ReportDefinition { get { return reportDefinition; } }

        public void SetDataSource(object dataSource)
        {
            Data.Tables.Clear();
            if (dataSource is DataSet ds)
            {
                foreach (DataTable t in ds.Tables) Data.Tables.Add(t.Copy());
            }
            else if (dataSource is DataTable dt)
            {
                Data.Tables.Add(dt.Copy());
            }
            else if (dataSource is DataView dv)
            {
                Data.Tables.Add(dv.ToTable());
            }
        }
    }

    /// <summary>The base of the typed report classes (RptBolla, RptInventario, ...).</summary>
    public class ReportClass : ReportDocument
    {
        public virtual string ResourceName { get; set; }
        public virtual bool NewGenerator { get; set; }
        public virtual string FullResourceName { get; set; }
    }

    public class DataDefinition
    {
        public FormulaFieldDefinitions FormulaFields { get; } = new FormulaFieldDefinitions();
    }

    /// <summary>Formula fields by name; a name the code asks for is added on first use.</summary>
    public class FormulaFieldDefinitions : IEnumerable<FormulaFieldDefinition>
    {
        private readonly List<FormulaFieldDefinition> fields = new List<FormulaFieldDefinition>();

        public FormulaFieldDefinition this[string name]
        {
            get
            {
                foreach (var f in fields)
                    if (string.Equals(f.Name, name, System.StringComparison.OrdinalIgnoreCase)) return f;
                var nf = new FormulaFieldDefinition(name);
                fields.Add(nf);
                return nf;
            }
        }

        public FormulaFieldDefinition this[int index] { get { return fields[index]; } }
        public int Count { get { return fields.Count; } }
        public IEnumerator<FormulaFieldDefinition> GetEnumerator() { return fields.GetEnumerator(); }
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() { return fields.GetEnumerator(); }
    }

    public class FormulaFieldDefinition
    {
        public FormulaFieldDefinition(string name) { Name = name; Text = ""; }
        public string Name { get; }
        public string Text { get; set; }
    }

    public class ReportDefinition
    {
        public Sections Sections { get; } = new Sections();
    }

    /// <summary>The report's sections by index; one is made for each index asked for.</summary>
    public class Sections
    {
        private readonly List<Section> list = new List<Section>();

        public Section this[int index]
        {
            get
            {
                while (list.Count <= index) list.Add(new Section("Section" + (list.Count + 1)));
                return list[index];
            }
        }

        public int Count { get { return list.Count; } }
    }

    public class Section
    {
        public Section(string name) { Name = name; }
        public string Name { get; }
        public bool SuppressSection { get; set; }
    }
}
