// Part of the stand-in for Excel's automation server ("Excel.Application"): a workbook's files. A
// workbook is written as an .xlsx file with ClosedXML (a NuGet package), cells and number formats
// included; a file is read with ExcelDataReader (a NuGet package: .xlsx, .xls, .xlsb) or, for an XML
// spreadsheet (the Excel 2003 XML the grids export, .xml), with System.Xml.
using System;
using System.IO;
using System.Linq;
using System.Xml.Linq;
using ClosedXML.Excel;
using ExcelDataReader;

namespace Excel
{
    internal static class Fichero
    {
        static readonly XNamespace ss = "urn:schemas-microsoft-com:office:spreadsheet";

        internal static void Guardar(Workbook libro, string ruta)
        {
            // The file is always written as .xlsx, whatever the extension of ruta. Only values and
            // number formats go into it, so the sheets' alignments are not saved, though Excel
            // saves them.
            using (var xl = new XLWorkbook())
            {
                foreach (Worksheet hoja in libro.Worksheets.Hojas)
                {
                    IXLWorksheet ws = xl.AddWorksheet(hoja.Name);
                    foreach (var col in hoja.FormatosColumna)
                        if (col.Value != "General") ws.Column(col.Key).Style.NumberFormat.Format = col.Value;
                    foreach (var par in hoja.Celdas)
                    {
                        int fila = (int)(par.Key / (Worksheet.MaxColumnas + 1)), columna = (int)(par.Key % (Worksheet.MaxColumnas + 1));
                        IXLCell celda = ws.Cell(fila, columna);
                        if (par.Value.Formato != null) celda.Style.NumberFormat.Format = par.Value.Formato;
                        object v = par.Value.Valor;
                        if (v == null) continue;
                        if (v is string || v is DateTime || v is bool || v is TimeSpan) celda.Value = v;
                        else if (v is IConvertible && IsNumero(v)) celda.Value = Convert.ToDouble(v);
                        else celda.Value = Convert.ToString(v);
                    }
                }
                xl.SaveAs(ruta);
            }
        }

        static bool IsNumero(object v)
        {
            switch (Type.GetTypeCode(v.GetType()))
            {
                case TypeCode.Byte: case TypeCode.SByte: case TypeCode.Int16: case TypeCode.UInt16:
                case TypeCode.Int32: case TypeCode.UInt32: case TypeCode.Int64: case TypeCode.UInt64:
                case TypeCode.Single: case TypeCode.Double: case TypeCode.Decimal:
                    return true;
            }
            return false;
        }

        internal static void Leer(Workbook libro, string ruta)
        {
            if (EsXml(ruta)) { LeerXml(libro, ruta); return; }
            // Only values and number formats are read. A formula cell comes in as the value
            // ExcelDataReader reads, where Excel keeps the formula itself.
            using (var stream = File.Open(ruta, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            using (var reader = ExcelReaderFactory.CreateReader(stream))
            {
                do
                {
                    Worksheet hoja = libro.Worksheets.Agregar(reader.Name);
                    int fila = 0;
                    while (reader.Read())
                    {
                        fila++;
                        for (int c = 0; c < reader.FieldCount; c++)
                        {
                            object v = reader.GetValue(c);
                            string formato = reader.GetNumberFormatString(c);
                            if (v == null && (formato == null || formato == "General")) continue;
                            Celda celda = hoja.Celda(fila, c + 1, true);
                            celda.Valor = v;
                            if (formato != null && formato != "General") celda.Formato = formato;
                        }
                    }
                } while (reader.NextResult());
            }
        }

        static bool EsXml(string ruta)
        {
            using (var s = File.Open(ruta, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            {
                int b;
                while ((b = s.ReadByte()) != -1)
                {
                    if (b == 0xEF || b == 0xBB || b == 0xBF || char.IsWhiteSpace((char)b)) continue;
                    return b == '<';
                }
            }
            return false;
        }

        /// <summary>An XML spreadsheet: Workbook/Worksheet(ss:Name)/Table/Row/Cell/Data(ss:Type), with
        /// ss:Index where rows or cells are skipped.</summary>
        static void LeerXml(Workbook libro, string ruta)
        {
            XDocument doc = XDocument.Load(ruta);
            foreach (XElement ws in doc.Root.Elements(ss + "Worksheet"))
            {
                Worksheet hoja = libro.Worksheets.Agregar((string)ws.Attribute(ss + "Name") ?? "Hoja" + (libro.Worksheets.Count + 1));
                XElement tabla = ws.Element(ss + "Table");
                if (tabla == null) continue;
                int fila = 0;
                foreach (XElement row in tabla.Elements(ss + "Row"))
                {
                    fila = (int?)row.Attribute(ss + "Index") ?? fila + 1;
                    int columna = 0;
                    // ss:MergeAcross and ss:StyleID are ignored here. An XML spreadsheet's number
                    // formats are lost, and cells after a merged one land further left than in
                    // Excel, which skips the merged columns.
                    foreach (XElement cell in row.Elements(ss + "Cell"))
                    {
                        columna = (int?)cell.Attribute(ss + "Index") ?? columna + 1;
                        XElement data = cell.Element(ss + "Data");
                        if (data == null) continue;
                        hoja.Celda(fila, columna, true).Valor = ValorXml((string)data.Attribute(ss + "Type"), data.Value);
                    }
                }
            }
        }

        static object ValorXml(string tipo, string texto)
        {
            var inv = System.Globalization.CultureInfo.InvariantCulture;
            switch (tipo)
            {
                case "Number": return double.Parse(texto, inv);
                case "DateTime": return DateTime.Parse(texto, inv);
                case "Boolean": return texto == "1";
                default: return texto;
            }
        }
    }
}
