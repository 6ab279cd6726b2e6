using System;
using System.Data;
using System.IO;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// A report the user may run, as read on the server from the report rows (xReport with its
    /// translated caption and entity name). UtcDateTime is the last write time of the report file in
    /// the server's report folder, so the client knows when its copy is out of date.
    /// </summary>
    [Serializable]
    public class ReportInfo
    {
        public ReportInfo()
        {
        }

        public ReportInfo(DataRow row, string reportPath)
        {
            this.ReportId = (Guid)row["IDInforme"];
            this.Alias = Text(row, "Alias");
            this.Caption = Text(row, "Traduccion") ?? Text(row, "DescInforme");
            this.FileName = Text(row, "NombInforme");
            if (row.Table.Columns.Contains("IDTipoInforme") && !row.IsNull("IDTipoInforme"))
            {
                this.ReporType = (ReportType)Convert.ToInt32(row["IDTipoInforme"]);
            }
            this.Printer = Text(row, "Impresora");
            this.LinkField = Text(row, "LinkField");
            this.Entity = Text(row, "Entidad");
            if (!string.IsNullOrEmpty(reportPath) && !string.IsNullOrEmpty(this.FileName))
            {
                string file = Global.ConvertPath(System.IO.Path.Combine(reportPath, this.FileName));
                if (File.Exists(file))
                {
                    this.UtcDateTime = File.GetLastWriteTimeUtc(file);
                }
            }
        }

        private static string Text(DataRow row, string column)
        {
            if (!row.Table.Columns.Contains(column) || row.IsNull(column))
            {
                return null;
            }
            return Convert.ToString(row[column]);
        }

        public Guid ReportId;
        public string Alias;
        public string Caption;
        public string FileName;
        public ReportType ReporType;
        public string Printer;
        public string LinkField;
        /// <summary>
        /// Entity whose connection and profile the report uses; the screens fill it when empty.
        /// </summary>
        public string Entity;
        public DateTime UtcDateTime;
    }
}
