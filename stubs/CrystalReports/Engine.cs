// Stand-in for the CrystalDecisions.CrystalReports.Engine namespace of the Crystal Reports runtime.
// A plain stand-in: no .rpt file is parsed and nothing is rendered. Values set on a document are kept.
// As no report design is read, the document gives back a parameter, formula or subreport asked for by
// name (creating it the first time) so that values can be bound to it; exports write a plain text
// summary of the document (file, selection formula, parameters, formulas, data) instead of a layout.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Drawing.Printing;
using System.IO;
using System.Text;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class InvalidArgumentException : Exception
    {
        public InvalidArgumentException() { }
        public InvalidArgumentException(string message) : base(message) { }
        public InvalidArgumentException(string message, Exception inner) : base(message, inner) { }
    }

    public class InternalException : Exception
    {
        public InternalException(string message) : base(message) { }
        public InternalException(string message, Exception inner) : base(message, inner) { }
    }

    public class LoadSaveReportException : Exception
    {
        public LoadSaveReportException(string message) : base(message) { }
    }

    public class SummaryInfo
    {
        public string ReportTitle { get; set; }
        public string ReportSubject { get; set; }
        public string ReportAuthor { get; set; }
        public string ReportComments { get; set; }
        public string KeywordsInReport { get; set; }
    }

    public class FieldDefinition
    {
        public FieldDefinition(string name) { Name = name; }
        public string Name { get; set; }
        public string FormulaName { get { return "{" + Name + "}"; } }
        public FieldValueType ValueType { get; set; }
    }

    public class FormulaFieldDefinition : FieldDefinition
    {
        public FormulaFieldDefinition(string name) : base(name) { ValueType = FieldValueType.StringField; }
        public new string FormulaName { get { return Name; } }
        public string Text { get; set; }
    }

    public class FormulaFieldDefinitions : IEnumerable
    {
        private readonly List<FormulaFieldDefinition> m_items = new List<FormulaFieldDefinition>();

        public int Count { get { return m_items.Count; } }
        public FormulaFieldDefinition this[int index] { get { return m_items[index]; } }

        /// <summary>No design is read, so a formula asked for by name is created on first use.</summary>
        public FormulaFieldDefinition this[string name]
        {
            get
            {
                var item = m_items.Find(f => string.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase));
                if (item == null)
                {
                    item = new FormulaFieldDefinition(name);
                    m_items.Add(item);
                }
                return item;
            }
        }

        public IEnumerator GetEnumerator() { return m_items.GetEnumerator(); }
    }

    public class SortField
    {
        public SortField(FieldDefinition field) { Field = field; }
        public FieldDefinition Field { get; set; }
        public CrystalDecisions.Shared.SortDirection SortDirection { get; set; }
    }

    public class SortFields : List<SortField> { }

    public class DataDefinition
    {
        private readonly FormulaFieldDefinitions m_formulas = new FormulaFieldDefinitions();
        private readonly SortFields m_sortFields = new SortFields();

        public FormulaFieldDefinitions FormulaFields { get { return m_formulas; } }
        public SortFields SortFields { get { return m_sortFields; } }
        public string RecordSelectionFormula { get; set; }
    }

    public class Table
    {
        private TableLogOnInfo m_logOnInfo = new TableLogOnInfo();

        public Table(string name)
        {
            Name = name;
            Location = name;
        }

        public string Name { get; set; }
        public string Location { get; set; }
        public TableLogOnInfo LogOnInfo { get { return m_logOnInfo; } }
        public object DataSource { get; private set; }

        public void ApplyLogOnInfo(TableLogOnInfo logOnInfo)
        {
            if (logOnInfo != null && !ReferenceEquals(logOnInfo, m_logOnInfo))
            {
                ConnectionInfo target = m_logOnInfo.ConnectionInfo;
                ConnectionInfo source = logOnInfo.ConnectionInfo;
                target.Attributes = source.Attributes;
                target.LogonProperties = source.LogonProperties;
                target.ServerName = source.ServerName;
                target.DatabaseName = source.DatabaseName;
                target.UserID = source.UserID;
                target.Password = source.Password;
                target.IntegratedSecurity = source.IntegratedSecurity;
            }
        }

        /// <summary>
        /// This stub always returns true without contacting any server, while the Crystal runtime
        /// tries to connect with the table's logon information and returns false when the
        /// connection fails.
        /// </summary>
        public bool TestConnectivity() { return true; }

        public void SetDataSource(object dataSource) { DataSource = dataSource; }
    }

    public class Tables : IEnumerable
    {
        private readonly List<Table> m_items = new List<Table>();

        public int Count { get { return m_items.Count; } }
        public Table this[int index] { get { return m_items[index]; } }
        public Table this[string name]
        {
            get { return m_items.Find(t => string.Equals(t.Name, name, StringComparison.OrdinalIgnoreCase)); }
        }
        public void Add(Table table) { m_items.Add(table); }
        public IEnumerator GetEnumerator() { return m_items.GetEnumerator(); }
    }

    public class Database
    {
        private readonly Tables m_tables = new Tables();
        public Tables Tables { get { return m_tables; } }
    }

    public class Subreports : IEnumerable
    {
        private readonly ReportDocument m_parent;
        private readonly List<ReportDocument> m_items = new List<ReportDocument>();

        internal Subreports(ReportDocument parent) { m_parent = parent; }

        public int Count { get { return m_items.Count; } }
        public ReportDocument this[int index] { get { return m_items[index]; } }

        /// <summary>No design is read, so a subreport asked for by name is created on first use.</summary>
        public ReportDocument this[string name]
        {
            get
            {
                var item = m_items.Find(r => string.Equals(r.Name, name, StringComparison.OrdinalIgnoreCase));
                if (item == null)
                {
                    item = new ReportDocument();
                    item.Name = name;
                    item.IsSubreport = true;
                    item.ParentDocument = m_parent;
                    item.AddDefaultTable();
                    m_items.Add(item);
                }
                return item;
            }
        }

        public IEnumerator GetEnumerator() { return m_items.GetEnumerator(); }
    }

    /// <summary>Print settings of a document; CopyTo hands them to the .NET printing settings.</summary>
    public class PrintOptions
    {
        public string PrinterName { get; set; }
        public PaperOrientation PaperOrientation { get; set; }
        public int CustomPaperSource { get; set; }

        public void CopyTo(PrinterSettings printer, PageSettings page)
        {
            if (!string.IsNullOrEmpty(PrinterName))
                printer.PrinterName = PrinterName;
            if (page != null && PaperOrientation != PaperOrientation.DefaultPaperOrientation)
                page.Landscape = PaperOrientation == PaperOrientation.Landscape;
        }

        public void CopyFrom(PrinterSettings printer, PageSettings page)
        {
            PrinterName = printer.PrinterName;
            if (page != null)
                PaperOrientation = page.Landscape ? PaperOrientation.Landscape : PaperOrientation.Portrait;
        }
    }

    public enum PaperOrientation { DefaultPaperOrientation = 0, Portrait = 1, Landscape = 2 }

    public class ReportDocument : IDisposable
    {
        private readonly Database m_database = new Database();
        private readonly DataDefinition m_dataDefinition = new DataDefinition();
        private readonly SummaryInfo m_summaryInfo = new SummaryInfo();
        private readonly ParameterFields m_parameterFields = new ParameterFields();
        private readonly ConnectionInfos m_connections = new ConnectionInfos();
        private readonly PrintOptions m_printOptions = new PrintOptions();
        private ExportOptions m_exportOptions = new ExportOptions();
        private Subreports m_subreports;

        public ReportDocument()
        {
            m_subreports = new Subreports(this);
        }

        public string Name { get; set; }
        public string FileName { get; private set; }
        public bool IsLoaded { get; private set; }
        public bool IsSubreport { get; internal set; }
        internal ReportDocument ParentDocument { get; set; }
        public object DataSource { get; private set; }

        public Database Database { get { return m_database; } }
        public DataDefinition DataDefinition { get { return m_dataDefinition; } }
        public SummaryInfo SummaryInfo { get { return m_summaryInfo; } }
        public ParameterFields ParameterFields { get { return ParentDocument != null ? ParentDocument.ParameterFields : m_parameterFields; } }
        public ConnectionInfos DataSourceConnections { get { return m_connections; } }
        public Subreports Subreports { get { return m_subreports; } }
        public PrintOptions PrintOptions { get { return m_printOptions; } }
        public ExportOptions ExportOptions { get { return m_exportOptions; } }

        public string RecordSelectionFormula
        {
            get { return m_dataDefinition.RecordSelectionFormula; }
            set { m_dataDefinition.RecordSelectionFormula = value; }
        }

        /// <summary>
        /// This stub only checks that the file exists, so any existing file loads. The Crystal
        /// runtime throws on load when the file cannot be opened as a report.
        /// </summary>
        public void Load(string filename)
        {
            if (!File.Exists(filename))
                throw new LoadSaveReportException("Load report failed: " + filename);
            FileName = filename;
            if (string.IsNullOrEmpty(Name))
                Name = Path.GetFileNameWithoutExtension(filename);
            AddDefaultTable();
            IsLoaded = true;
        }

        /// <summary>
        /// No design is read, so the document gets one table, named after the report, as its data
        /// source; its logon information is the document's data source connection.
        /// </summary>
        internal void AddDefaultTable()
        {
            if (m_database.Tables.Count == 0)
            {
                var table = new Table(Name);
                m_database.Tables.Add(table);
                m_connections.Add(table.LogOnInfo.ConnectionInfo);
            }
        }

        /// <summary>
        /// This stub ignores the open method and loads the file as Load(filename) does, while the
        /// Crystal runtime uses the open method to choose how the report file is opened.
        /// </summary>
        public void Load(string filename, int openMethod)
        {
            Load(filename);
        }

        public void SetDataSource(object dataSource)
        {
            DataSource = dataSource;
            foreach (Table table in m_database.Tables)
                table.SetDataSource(dataSource);
        }

        public void SetDatabaseLogon(string user, string password, string server, string database)
        {
            foreach (Table table in m_database.Tables)
            {
                table.LogOnInfo.ConnectionInfo.UserID = user;
                table.LogOnInfo.ConnectionInfo.Password = password;
                table.LogOnInfo.ConnectionInfo.ServerName = server;
                table.LogOnInfo.ConnectionInfo.DatabaseName = database;
            }
        }

        public void SetParameterValue(string name, object value)
        {
            var field = ParameterFields[name];
            field.CurrentValues.Clear();
            field.CurrentValues.AddValue(value);
        }

        /// <summary>Writes the plain text summary of the document in place of a rendered report.</summary>
        public Stream ExportToStream(ExportFormatType formatType)
        {
            var stream = new MemoryStream();
            byte[] bytes = Encoding.UTF8.GetBytes(Describe(formatType));
            stream.Write(bytes, 0, bytes.Length);
            stream.Position = 0;
            return stream;
        }

        public void ExportToDisk(ExportFormatType formatType, string fileName)
        {
            File.WriteAllText(fileName, Describe(formatType), Encoding.UTF8);
        }

        /// <summary>Exports with the document's ExportOptions; only a disk file destination is served.</summary>
        public void Export()
        {
            Export(m_exportOptions);
        }

        public void Export(ExportOptions options)
        {
            var disk = options == null ? null : options.DestinationOptions as DiskFileDestinationOptions;
            if (disk == null || string.IsNullOrEmpty(disk.DiskFileName))
                throw new InvalidArgumentException("Only a disk file destination can be exported here.");
            ExportToDisk(options.ExportFormatType, disk.DiskFileName);
        }

        /// <summary>
        /// This stub always throws and prints nothing, while the Crystal runtime sends the given
        /// page range and copies to the printer.
        /// </summary>
        public void PrintToPrinter(int nCopies, bool collated, int startPageN, int endPageN)
        {
            throw new NotSupportedException("Printing a Crystal report needs the report renderer, which is not available here.");
        }

        /// <summary>
        /// This stub always throws and ignores the printer and page settings, while the Crystal
        /// runtime prints with them.
        /// </summary>
        public void PrintToPrinter(PrinterSettings printerSettings, PageSettings pageSettings, bool reformatReportPageSettings)
        {
            throw new NotSupportedException("Printing a Crystal report needs the report renderer, which is not available here.");
        }

        /// <summary>
        /// This stub's body is empty, while in the Crystal runtime Refresh discards the report's
        /// saved data so that the data is read again the next time the report is viewed or
        /// exported.
        /// </summary>
        public void Refresh() { }

        public void Close()
        {
            IsLoaded = false;
            DataSource = null;
        }

        public void Dispose()
        {
            Close();
        }

        internal string Describe(ExportFormatType formatType)
        {
            var text = new StringBuilder();
            text.AppendLine("Report: " + (Name ?? string.Empty));
            text.AppendLine("File: " + (FileName ?? string.Empty));
            text.AppendLine("Format: " + formatType);
            if (!string.IsNullOrEmpty(SummaryInfo.ReportSubject))
                text.AppendLine("Subject: " + SummaryInfo.ReportSubject);
            if (!string.IsNullOrEmpty(RecordSelectionFormula))
                text.AppendLine("Selection: " + RecordSelectionFormula);
            foreach (ParameterField p in ParameterFields)
            {
                var values = new List<string>();
                foreach (ParameterValue v in p.CurrentValues)
                {
                    var range = v as ParameterRangeValue;
                    values.Add(range != null ? range.StartValue + ".." + range.EndValue : Convert.ToString(((ParameterDiscreteValue)v).Value));
                }
                text.AppendLine("Parameter " + p.Name + ": " + string.Join(", ", values));
            }
            foreach (FormulaFieldDefinition f in DataDefinition.FormulaFields)
                text.AppendLine("Formula " + f.Name + ": " + f.Text);
            // the data the document or, as the program binds it, its first table holds
            AppendData(text, DataSource ?? (Database.Tables.Count > 0 ? Database.Tables[0].DataSource : null));
            foreach (ReportDocument sub in Subreports)
            {
                text.AppendLine("Subreport " + sub.Name);
                AppendData(text, sub.DataSource);
            }
            return text.ToString();
        }

        private static void AppendData(StringBuilder text, object dataSource)
        {
            DataTable table = dataSource as DataTable;
            if (table == null && dataSource is DataSet && ((DataSet)dataSource).Tables.Count > 0)
                table = ((DataSet)dataSource).Tables[0];
            if (table == null)
                return;
            var names = new List<string>();
            foreach (DataColumn c in table.Columns)
                names.Add(c.ColumnName);
            text.AppendLine(string.Join("\t", names));
            foreach (DataRow r in table.Rows)
            {
                if (r.RowState == DataRowState.Deleted) continue;
                var values = new List<string>();
                foreach (object v in r.ItemArray)
                    values.Add(Convert.ToString(v));
                text.AppendLine(string.Join("\t", values));
            }
        }
    }
}
