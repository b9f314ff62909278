// Stand-in for CrystalDecisions.CrystalReports.Engine: the report object model the parts call, with
// no report layout behind it. A report reads the rows of the tables its selection formula names
// through the connection the code set (ReportData.cs); the viewer shows them, Export writes them
// to a file and PrintToPrinter prints them as a plain table.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class ReportDocument : Component
    {
        private readonly Subreports subreports;
        internal ReportDocument Parent;
        internal string SubreportName;

        public ReportDocument()
        {
            subreports = new Subreports(this);
        }

        public DataSourceConnections DataSourceConnections { get; } = new DataSourceConnections();
        public string RecordSelectionFormula { get; set; } = "";
        public ParameterFields ParameterFields { get; } = new ParameterFields();
        public DataDefinition DataDefinition { get; } = new DataDefinition();
        public ReportDefinition ReportDefinition { get; } = new ReportDefinition();
        public Subreports Subreports => subreports;
        public ExportOptions ExportOptions { get; } = new ExportOptions();
        public PrintOptions PrintOptions { get; } = new PrintOptions();

        /// <summary>Nothing is kept between reads: the rows are read again each time the report
        /// is shown, exported or printed.</summary>
        public void Refresh() { }

        /// <summary>Nothing is held open between reads, so closing the report releases nothing.</summary>
        public void Close() { }

        public void Export()
        {
            var content = ReportData.Read(this);
            if (content.Error != null) throw new InvalidOperationException(content.Error);
            // Unlike the real Export, which renders the report's layout to the chosen format and
            // destination, the destination here is always taken as a disk file, and only
            // PortableDocFormat gives a PDF; every other ExportFormatType is written as
            // tab-separated text.
            var file = ((DiskFileDestinationOptions)ExportOptions.DestinationOptions).DiskFileName;
            if (ExportOptions.ExportFormatType == ExportFormatType.PortableDocFormat)
                ReportData.WritePdf(content, file);
            else
                ReportData.WriteText(content, file);
        }

        public void PrintToPrinter(int nCopies, bool collated, int startPageN, int endPageN)
        {
            // The page range is ignored here and every line of the content is printed, whereas the
            // real method prints pages startPageN to endPageN, with 0 and 0 meaning all pages.
            ReportData.Print(this, nCopies, collated);
        }

        /// <summary>The report's name as a title: the layout's file name, or the class name.</summary>
        internal virtual string Title => SubreportName ?? GetType().Name;
    }

    public class ReportClass : ReportDocument
    {
        public ReportClass() { }

        public virtual string ResourceName { get; set; }
        public virtual bool NewGenerator { get; set; }
        public virtual string FullResourceName { get; set; }

        internal override string Title =>
            string.IsNullOrEmpty(ResourceName) ? GetType().Name : Path.GetFileNameWithoutExtension(ResourceName);
    }

    public class Subreports
    {
        private readonly ReportDocument owner;
        private readonly List<ReportDocument> items = new List<ReportDocument>();
        internal Subreports(ReportDocument owner) { this.owner = owner; }

        public ReportDocument this[int index]
        {
            get
            {
                while (items.Count <= index)
                    items.Add(new ReportDocument { Parent = owner, SubreportName = "Subreport " + (items.Count + 1) });
                return items[index];
            }
        }

        internal IEnumerable<ReportDocument> Items => items;
    }

    public class ReportDefinition
    {
        public Sections Sections { get; } = new Sections();
    }

    public class Sections
    {
        private readonly Dictionary<int, Section> items = new Dictionary<int, Section>();

        public Section this[int index]
        {
            get
            {
                if (!items.TryGetValue(index, out var s)) items[index] = s = new Section();
                return s;
            }
        }
    }

    public class Section { }

    public class DataDefinition
    {
        public FormulaFieldDefinitions FormulaFields { get; } = new FormulaFieldDefinitions();
        public ParameterFieldDefinitions ParameterFields { get; } = new ParameterFieldDefinitions();
    }

    public class FormulaFieldDefinitions
    {
        internal readonly List<FormulaFieldDefinition> Items = new List<FormulaFieldDefinition>();

        public FormulaFieldDefinition this[string name]
        {
            get
            {
                var f = Items.Find(x => string.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase));
                if (f == null) Items.Add(f = new FormulaFieldDefinition(name));
                return f;
            }
        }
    }

    public class FormulaFieldDefinition
    {
        internal FormulaFieldDefinition(string name) { Name = name; }
        public string Name { get; }
        public string Text { get; set; } = "";
    }

    public class ParameterFieldDefinitions
    {
        private readonly List<ParameterFieldDefinition> items = new List<ParameterFieldDefinition>();

        public ParameterFieldDefinition this[int index]
        {
            get
            {
                while (items.Count <= index) items.Add(new ParameterFieldDefinition());
                return items[index];
            }
        }
    }

    public class ParameterFieldDefinition : IParameterField { }

    public class PrintOptions
    {
        public PageMargins PageMargins { get; private set; }
        public void ApplyPageMargins(PageMargins margins) { PageMargins = margins; }
    }
}
