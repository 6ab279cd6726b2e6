// Stands in for Excel's automation object "Excel.Application" (Excel.Application, its Workbooks
// collection), which needs COM, Windows and Excel. The program makes it with
// CreateObject("Excel.Application") (095 Util): Visual Basic's CreateObject here finds this class
// by its ProgId in the assemblies beside the program. Only the members the program uses: add or
// open workbooks, show them to the user (Visible) and leave them in the user's hands (UserControl).
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;

namespace Excel
{
    [ProgId("Excel.Application")]
    public partial class Application
    {
        bool visible;

        public Application()
        {
            Workbooks = new Workbooks(this);
        }

        /// <summary>The workbooks open in this application, in the order they were added or opened.</summary>
        public Workbooks Workbooks { get; }

        /// <summary>Showing the application shows each of its workbooks to the user: a workbook not yet
        /// in a file is first saved as one in the temp folder (as Excel names a new one, Libro1.xlsx,
        /// Libro2.xlsx, ...), so the user has it once the program lets go; each is shown in a window of
        /// its own.</summary>
        public bool Visible
        {
            get { return visible; }
            set
            {
                visible = value;
                if (value) foreach (Workbook libro in Workbooks.Libros) libro.Mostrar();
            }
        }

        /// <summary>Whether the user, not the program, controls the application (Excel then stays open
        /// when the program lets it go). Kept as set: the windows shown here are the user's to close
        /// either way.</summary>
        public bool UserControl { get; set; }
    }

    /// <summary>Excel's Workbooks collection: the open workbooks.</summary>
    public partial class Workbooks
    {
        readonly Application application;
        internal readonly List<Workbook> Libros = new List<Workbook>();

        internal Workbooks(Application application) { this.application = application; }

        public int Count { get { return Libros.Count; } }

        /// <summary>A new, empty workbook with the application's SheetsInNewWorkbook sheets (Hoja1, Hoja2, ...), as Excel adds one.</summary>
        public Workbook Add()
        {
            var libro = new Workbook(application, null);
            for (int i = 1; i <= Math.Max(1, application.SheetsInNewWorkbook); i++) libro.Worksheets.Agregar("Hoja" + i);
            Libros.Add(libro);
            if (application.Visible) libro.Mostrar();
            return libro;
        }

        /// <summary>Opens the workbook in the file Filename (.xlsx, .xls, .xlsb, or an XML spreadsheet
        /// such as the grids export): its sheets, cells and number formats. The other arguments are
        /// Excel's options for opening (links, read-only, passwords, ...); the program passes them all
        /// as missing (optional, as in Excel).</summary>
        public Workbook Open(string Filename, [Optional] object UpdateLinks, [Optional] object ReadOnly, [Optional] object Format, [Optional] object Password,
                             [Optional] object WriteResPassword, [Optional] object IgnoreReadOnlyRecommended, [Optional] object Origin, [Optional] object Delimiter,
                             [Optional] object Editable, [Optional] object Notify, [Optional] object Converter, [Optional] object AddToMru, [Optional] object Local, [Optional] object CorruptLoad)
        {
            var libro = new Workbook(application, System.IO.Path.GetFullPath(Filename));
            Fichero.Leer(libro, libro.FullName);
            Libros.Add(libro);
            if (application.Visible) libro.Mostrar();
            return libro;
        }
    }
}
