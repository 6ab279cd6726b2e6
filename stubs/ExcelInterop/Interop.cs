// Stands in for Excel's typed interop assembly (Microsoft.Office.Interop.Excel): an application made with
// New ApplicationClass, its new workbooks, their sheets' cells (values, number formats, column widths) and
// the workbook saved to a file (page orientation and borders around ranges kept). Only the members the program uses.
using System;
using System.Collections.Generic;
using System.IO;
using System.Text.RegularExpressions;

namespace Microsoft.Office.Interop.Excel
{
    public enum XlPageOrientation { xlPortrait = 1, xlLandscape = 2 }
    public enum XlFileFormat { xlExcel8 = 56, xlOpenXMLWorkbook = 51 }

    public class Application
    {
        public Application() { Workbooks = new Workbooks(); }
        public Workbooks Workbooks { get; }
    }

    public class ApplicationClass : Application { }

    public class Workbooks : List<Workbook>
    {
        /// <summary>A new workbook of one empty sheet.</summary>
        public new Workbook Add(object Template = null)
        {
            var w = new Workbook();
            base.Add(w);
            return w;
        }
    }

    public class Workbook
    {
        public Workbook() { Worksheets = new Sheets(); Worksheets.Add(new Worksheet { Name = "Hoja1" }); }
        public Sheets Worksheets { get; }
        public string FullName { get; private set; }

        /// <summary>Written with ClosedXML; a name without extension takes Excel's for the format.</summary>
        public void SaveAs(object Filename, object FileFormat = null)
        {
            string nombre = Convert.ToString(Filename);
            if (Path.GetExtension(nombre).Length == 0)
                nombre += FileFormat != null && Convert.ToInt32(FileFormat) == (int)XlFileFormat.xlExcel8 ? ".xls" : ".xlsx";
            // The content is always .xlsx, even for xlExcel8 or an .xls name; Excel writes its
            // binary .xls format then.
            using (var libro = new ClosedXML.Excel.XLWorkbook())
            {
                foreach (Worksheet hoja in Worksheets)
                {
                    var h = libro.Worksheets.Add(hoja.Name);
                    h.PageSetup.PageOrientation = hoja.PageSetup.Orientation == XlPageOrientation.xlLandscape ? ClosedXML.Excel.XLPageOrientation.Landscape : ClosedXML.Excel.XLPageOrientation.Portrait;
                    foreach (var c in hoja.Valores)
                    {
                        var celda = h.Cell(c.Key.Item1, c.Key.Item2);
                        celda.Value = c.Value;
                        if (hoja.Formatos.TryGetValue(c.Key, out string f)) celda.Style.NumberFormat.Format = f;
                    }
                    foreach (var a in hoja.Anchos) h.Column(a.Key).Width = a.Value;
                    foreach (var b in hoja.Bordes)
                        h.Range(b[0], b[1], b[2], b[3]).Style.Border.OutsideBorder = ClosedXML.Excel.XLBorderStyleValues.Thin;
                }
                using (var ms = new MemoryStream())
                {
                    libro.SaveAs(ms);
                    File.WriteAllBytes(nombre, ms.ToArray());
                }
            }
            FullName = nombre;
        }

        /// <summary>
        /// Does nothing, so SaveChanges true saves nothing, unlike Excel.
        /// </summary>
        public void Close(object SaveChanges = null) { }
    }

    public class Sheets : List<Worksheet>
    {
        public Worksheet Item(object Index) { return this[Convert.ToInt32(Index) - 1]; }
    }

    public class PageSetup
    {
        public XlPageOrientation Orientation { get; set; } = XlPageOrientation.xlPortrait;
    }

    public class Worksheet
    {
        internal readonly Dictionary<Tuple<int, int>, object> Valores = new Dictionary<Tuple<int, int>, object>();
        internal readonly Dictionary<Tuple<int, int>, string> Formatos = new Dictionary<Tuple<int, int>, string>();
        internal readonly Dictionary<int, double> Anchos = new Dictionary<int, double>();
        internal readonly List<int[]> Bordes = new List<int[]>();

        public string Name { get; set; }
        public PageSetup PageSetup { get; } = new PageSetup();
        /// <summary>
        /// Gives a 1x1 range at A1, unlike Excel's whole-sheet range; Cells[r, c] still reaches any
        /// cell as an offset from A1.
        /// </summary>
        public Range Cells { get { return new Range(this, 1, 1, 1, 1); } }

        /// <summary>A cell ("B2") or the block between two cells (addresses or ranges).</summary>
        public Range Range(object Cell1, object Cell2 = null)
        {
            Range a = Cell1 as Range ?? Parse(Convert.ToString(Cell1));
            Range b = Cell2 == null ? a : Cell2 as Range ?? Parse(Convert.ToString(Cell2));
            // The corners are kept as given, not ordered as in Excel, so a reversed pair gives a
            // block with no cells for the setters below.
            return new Range(this, a.Row, a.Column, b.Row, b.Column);
        }

        Range Parse(string direccion)
        {
            Match m = Regex.Match(direccion.Replace("$", "").ToUpperInvariant(), "^([A-Z]+)([0-9]+)$");
            if (!m.Success) throw new ArgumentException("Dirección no válida: " + direccion);
            int col = 0;
            foreach (char ch in m.Groups[1].Value) col = col * 26 + (ch - 'A' + 1);
            int fila = int.Parse(m.Groups[2].Value);
            return new Range(this, fila, col, fila, col);
        }
    }

    public class Range
    {
        readonly Worksheet hoja;
        readonly int fila2, columna2;

        internal Range(Worksheet hoja, int fila, int columna, int fila2, int columna2)
        {
            this.hoja = hoja; Row = fila; Column = columna; this.fila2 = fila2; this.columna2 = columna2;
        }

        public int Row { get; }
        public int Column { get; }

        /// <summary>The cell at a row and column counted from this range's first cell (1-based).</summary>
        public Range this[object RowIndex, object ColumnIndex]
        {
            get
            {
                int f = Row + Convert.ToInt32(RowIndex) - 1, c = Column + Convert.ToInt32(ColumnIndex) - 1;
                return new Range(hoja, f, c, f, c);
            }
        }

        IEnumerable<Tuple<int, int>> Celdas()
        {
            for (int f = Row; f <= fila2; f++)
                for (int c = Column; c <= columna2; c++) yield return Tuple.Create(f, c);
        }

        /// <summary>The first cell's value; set, every cell's.</summary>
        public object Value
        {
            // Reading a block gives its first cell's value, not Excel's 2-D array. An array that
            // is set is stored whole in every cell, not spread over them.
            get { return hoja.Valores.TryGetValue(Tuple.Create(Row, Column), out object v) ? v : null; }
            set { foreach (var k in Celdas()) hoja.Valores[k] = value; }
        }

        public object NumberFormat
        {
            get { return hoja.Formatos.TryGetValue(Tuple.Create(Row, Column), out string f) ? f : "General"; }
            set { foreach (var k in Celdas()) hoja.Formatos[k] = Convert.ToString(value); }
        }

        public object ColumnWidth
        {
            get { return hoja.Anchos.TryGetValue(Column, out double w) ? w : 8.43; }
            set { for (int c = Column; c <= columna2; c++) hoja.Anchos[c] = Convert.ToDouble(value); }
        }

        /// <summary>A thin border around the range, drawn when the workbook is saved.</summary>
        public void BorderAround(object LineStyle = null, object Weight = null, object ColorIndex = null, object Color = null)
        {
            // All the arguments are ignored, and the border is always thin.
            hoja.Bordes.Add(new[] { Row, Column, fila2, columna2 });
        }
    }
}
