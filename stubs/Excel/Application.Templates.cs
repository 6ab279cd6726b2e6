// Part of the stand-in for Excel's automation server ("Excel.Application"): the sheets of a new
// workbook (Application.SheetsInNewWorkbook), the user's templates folder (Application.TemplatesPath)
// and a new workbook made from a template (Workbooks.Add with the template's file), as 116
// AnalisisFinca exports its analyses into a new workbook or the user's chart template.
using System;
using System.IO;

namespace Excel
{
    public partial class Application
    {
        /// <summary>The sheets a new workbook starts with: 3, as in the Excel versions the program was
        /// written for (116 AnalisisFinca fills a new workbook's first sheet and charts in its second).</summary>
        public int SheetsInNewWorkbook { get; set; } = 3;

        /// <summary>The folder of the user's templates (as Excel's: Microsoft\Templates under the
        /// user's application data), ending in a separator.</summary>
        public string TemplatesPath
        {
            get { return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Microsoft", "Templates") + Path.DirectorySeparatorChar; }
        }

        /// <summary>Whether Excel asks before closing unsaved workbooks; nothing asks here.</summary>
        public bool DisplayAlerts { get; set; } = true;

        /// <summary>Ends the automation server (116 AnalisisFinca quits the one it started); this
        /// stand-in runs in the caller's process, so nothing is left to end.</summary>
        public void Quit() { }
    }

    public partial class Workbooks
    {
        /// <summary>A new workbook made from the template in the file Template (its sheets, cells and
        /// number formats); like any new workbook it is in no file yet, so the template stays as it
        /// is.</summary>
        public Workbook Add(object Template)
        {
            if (Template == null || Template is System.Reflection.Missing) return Add();
            var libro = new Workbook(application, null);
            Fichero.Leer(libro, Path.GetFullPath(Convert.ToString(Template)));
            Libros.Add(libro);
            if (application.Visible) libro.Mostrar();
            return libro;
        }
    }
}
