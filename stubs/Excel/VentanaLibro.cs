// Part of the stand-in for Excel's automation server ("Excel.Application"): the window in which a
// workbook is shown to the user once the application is made visible, in place of Excel's own. It
// names the workbook's file and shows each sheet's cells (read-only), a tab for each sheet, with
// Excel's column letters and row numbers.
using System;
using System.Linq;
using System.Windows.Forms;

namespace Excel
{
    internal class VentanaLibro : Form
    {
        internal VentanaLibro(Workbook libro)
        {
            Text = System.IO.Path.GetFileName(libro.FullName) + " - Excel";
            Width = 800;
            Height = 500;
            var hojas = new TabControl { Dock = DockStyle.Fill };
            foreach (Worksheet hoja in libro.Worksheets.Hojas)
            {
                var pagina = new TabPage(hoja.Name);
                pagina.Controls.Add(Rejilla(hoja));
                hojas.TabPages.Add(pagina);
            }
            Controls.Add(hojas);
            Controls.Add(new Label { Dock = DockStyle.Top, Text = libro.FullName, AutoEllipsis = true });
        }

        static DataGridView Rejilla(Worksheet hoja)
        {
            var rejilla = new DataGridView
            {
                Dock = DockStyle.Fill,
                ReadOnly = true,
                AllowUserToAddRows = false,
                AllowUserToDeleteRows = false,
                RowHeadersWidth = 60
            };
            int filas = 0, columnas = 0;
            foreach (long clave in hoja.Celdas.Keys)
            {
                filas = Math.Max(filas, (int)(clave / (Worksheet.MaxColumnas + 1)));
                columnas = Math.Max(columnas, (int)(clave % (Worksheet.MaxColumnas + 1)));
            }
            for (int c = 1; c <= columnas; c++) rejilla.Columns.Add("C" + c, Letras(c));
            if (columnas == 0) return rejilla;
            for (int f = 1; f <= filas; f++)
            {
                int i = rejilla.Rows.Add();
                rejilla.Rows[i].HeaderCell.Value = f.ToString();
                for (int c = 1; c <= columnas; c++)
                {
                    Celda celda = hoja.Celda(f, c, false);
                    if (celda != null && celda.Valor != null) rejilla.Rows[i].Cells[c - 1].Value = Convert.ToString(celda.Valor);
                }
            }
            return rejilla;
        }

        static string Letras(int columna)
        {
            string s = "";
            while (columna > 0) { columna--; s = (char)('A' + columna % 26) + s; columna /= 26; }
            return s;
        }
    }
}
