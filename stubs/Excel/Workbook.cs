// Stands in for Excel's Workbook, Sheets and Worksheet objects (the COM server "Excel.Application"):
// a workbook keeps its sheets, each sheet its cells (value and number format) and its columns'
// number formats. Only the members the program uses (095 Util): a workbook's Worksheets by number
// or name, a sheet's Cells, Columns and Range.
using System;
using System.Collections.Generic;

namespace Excel
{
    public partial class Workbook
    {
        readonly Application application;
        VentanaLibro ventana;

        internal Workbook(Application application, string fullName)
        {
            this.application = application;
            FullName = fullName;
            Worksheets = new Sheets(this);
        }

        public Application Application { get { return application; } }

        /// <summary>The workbook's sheets.</summary>
        public Sheets Worksheets { get; }

        /// <summary>The file that holds the workbook; Nothing while it is in no file yet.</summary>
        public string FullName { get; private set; }

        /// <summary>Shows the workbook to the user: first into a file of the temp folder if it is in
        /// none yet (Libro1.xlsx, Libro2.xlsx, ...), then in a window of its own (once).</summary>
        internal void Mostrar()
        {
            if (FullName == null)
            {
                string ruta;
                int n = 1;
                do
                {
                    ruta = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "Libro" + n + ".xlsx");
                    n++;
                } while (System.IO.File.Exists(ruta));
                Fichero.Guardar(this, ruta);
                FullName = ruta;
            }
            if (ventana == null || ventana.IsDisposed)
            {
                ventana = new VentanaLibro(this);
                ventana.Show();
            }
        }
    }

    /// <summary>Excel's Sheets collection: a workbook's sheets, by number (from 1) or by name.</summary>
    public class Sheets : System.Collections.IEnumerable
    {
        readonly Workbook libro;
        internal readonly List<Worksheet> Hojas = new List<Worksheet>();

        internal Sheets(Workbook libro) { this.libro = libro; }

        public int Count { get { return Hojas.Count; } }

        public Worksheet this[object Index]
        {
            get
            {
                if (Index is string nombre)
                {
                    foreach (Worksheet h in Hojas) if (string.Equals(h.Name, nombre, StringComparison.OrdinalIgnoreCase)) return h;
                    throw new ArgumentException("No hay ninguna hoja llamada " + nombre + ".", nameof(Index));
                }
                int i = Convert.ToInt32(Index);
                if (i < 1 || i > Hojas.Count) throw new ArgumentOutOfRangeException(nameof(Index), Index, "El libro no tiene la hoja " + i + ".");
                return Hojas[i - 1];
            }
        }

        internal Worksheet Agregar(string nombre)
        {
            var hoja = new Worksheet(libro, nombre);
            Hojas.Add(hoja);
            return hoja;
        }

        public System.Collections.IEnumerator GetEnumerator() { return Hojas.GetEnumerator(); }
    }

    /// <summary>A cell's contents: its value and its number format (Nothing: the column's or General).</summary>
    internal class Celda
    {
        public object Valor;
        public string Formato;
    }

    public partial class Worksheet
    {
        /// <summary>Excel's sheet size (rows, columns).</summary>
        internal const int MaxFilas = 1048576, MaxColumnas = 16384;

        internal readonly Dictionary<long, Celda> Celdas = new Dictionary<long, Celda>();
        internal readonly Dictionary<int, string> FormatosColumna = new Dictionary<int, string>();

        internal Worksheet(Workbook libro, string nombre)
        {
            Parent = libro;
            Name = nombre;
        }

        public Workbook Parent { get; }
        public string Name { get; set; }

        /// <summary>All the sheet's cells; Cells(row, column) is one of them.</summary>
        public Range Cells { get { return new Range(this, 1, 1, MaxFilas, MaxColumnas, false); } }

        /// <summary>All the sheet's columns; Columns(n) is the n-th (from 1).</summary>
        public Range Columns { get { return new Range(this, 1, 1, MaxFilas, MaxColumnas, true); } }

        /// <summary>The range an A1 reference names ("A2", "A2:C5"), or the one from Cell1 to Cell2.</summary>
        public Range Range(object Cell1, object Cell2 = null)
        {
            Range desde = Cell1 as Range ?? Referencia(Convert.ToString(Cell1));
            if (Cell2 == null || Cell2 is System.Reflection.Missing) return desde;
            Range hasta = Cell2 as Range ?? Referencia(Convert.ToString(Cell2));
            int fila = Math.Min(desde.Row, hasta.Row), columna = Math.Min(desde.Column, hasta.Column);
            int ultimaFila = Math.Max(desde.Row + desde.Filas - 1, hasta.Row + hasta.Filas - 1);
            int ultimaColumna = Math.Max(desde.Column + desde.Columnas - 1, hasta.Column + hasta.Columnas - 1);
            return new Range(this, fila, columna, ultimaFila - fila + 1, ultimaColumna - columna + 1, false);
        }

        Range Referencia(string referencia)
        {
            string[] partes = referencia.Replace("$", "").Split(':');
            int f1, c1;
            CeldaA1(partes[0], out f1, out c1);
            int f2 = f1, c2 = c1;
            if (partes.Length > 1) CeldaA1(partes[1], out f2, out c2);
            return new Range(this, Math.Min(f1, f2), Math.Min(c1, c2), Math.Abs(f2 - f1) + 1, Math.Abs(c2 - c1) + 1, false);
        }

        static void CeldaA1(string texto, out int fila, out int columna)
        {
            texto = texto.Trim().ToUpperInvariant();
            int i = 0;
            columna = 0;
            while (i < texto.Length && texto[i] >= 'A' && texto[i] <= 'Z') { columna = columna * 26 + (texto[i] - 'A' + 1); i++; }
            if (columna == 0 || i == texto.Length || !int.TryParse(texto.Substring(i), out fila) || fila < 1)
                throw new ArgumentException("Referencia de celda no válida: " + texto);
        }

        internal static long Clave(int fila, int columna) { return (long)fila * (MaxColumnas + 1) + columna; }

        internal Celda Celda(int fila, int columna, bool crear)
        {
            Celda c;
            if (!Celdas.TryGetValue(Clave(fila, columna), out c) && crear)
            {
                c = new Celda();
                Celdas[Clave(fila, columna)] = c;
            }
            return c;
        }

        /// <summary>The number format of a cell: its own, else its column's, else General.</summary>
        internal string Formato(int fila, int columna)
        {
            Celda c = Celda(fila, columna, false);
            if (c != null && c.Formato != null) return c.Formato;
            string f;
            return FormatosColumna.TryGetValue(columna, out f) ? f : "General";
        }
    }
}
