// Stands in for the Janus GridEX drop-down list (Janus.Windows.GridEX.GridEXDropDown), the grid's print document
// (GridEXPrintDocument) and its exporter (Janus.Windows.GridEX.Export.GridEXExporter), with the members this
// program uses: a bound list of values shown by a display member, printing and exporting the grid's rows.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Globalization;
using System.Windows.Forms;

namespace Janus.Windows.GridEX
{
    /// <summary>
    /// A bound list used by multi-column combo columns: values by ValueMember, texts by DisplayMember.
    /// It is a grid (the program casts a column's drop-down to GridEX to bind it), whose data and
    /// layout are the grid's own; its Columns are the list's columns (from its layout's RootTable or
    /// RetrieveStructure).
    /// </summary>
    public class GridEXDropDown : GridEX
    {
        public GridEXDropDown() { }
        public GridEXDropDown(IContainer container) { container?.Add(this); }
        public string Key { get; set; }
        public string DisplayMember { get; set; }
        public string ValueMember { get; set; }
        public GridEXColumnCollection Columns { get; } = new GridEXColumnCollection();

        /// <summary>Columns from the bound data's fields.</summary>
        public new void RetrieveStructure()
        {
            Columns.Clear();
            IList l = DataHelper.GetList(DataSource, DataMember);
            var props = l == null ? null : DataHelper.GetItemProperties(l);
            if (props == null) return;
            foreach (PropertyDescriptor p in props) Columns.Add(new GridEXColumn(p.Name) { DataMember = p.Name, Caption = p.DisplayName });
        }

        internal IEnumerable<GridEXValueListItem> GetValueListItems()
        {
            var vl = new GridEXValueListItemCollection();
            object source = DataSource;
            vl.PopulateValueList(source == null ? null : (object)DataHelper.GetList(source, DataMember), ValueMember, string.IsNullOrEmpty(DisplayMember) ? ValueMember : DisplayMember);
            foreach (GridEXValueListItem i in vl) yield return i;
        }
        internal string GetDisplayText(object value)
        {
            foreach (var i in GetValueListItems()) if (DataHelper.ValuesEqual(i.Value, value)) return i.Text;
            return null;
        }
    }

    public class GridEXDropDownCollection : CollectionBase
    {
        public GridEXDropDown this[int index] { get { return (GridEXDropDown)List[index]; } }
        public GridEXDropDown this[string key] { get { foreach (GridEXDropDown d in List) if (string.Equals(d.Key, key, StringComparison.OrdinalIgnoreCase)) return d; return null; } }
        public GridEXDropDown Add(GridEXDropDown d) { List.Add(d); return d; }
        public GridEXDropDown Add(string key) { return Add(new GridEXDropDown { Key = key }); }
        public void AddRange(GridEXDropDown[] ds) { foreach (var d in ds) Add(d); }
        public void Remove(GridEXDropDown d) { List.Remove(d); }
    }

    /// <summary>Prints the rows of a grid as a table: captions of the visible columns, then each row's cell texts.</summary>
    public class GridEXPrintDocument : PrintDocument
    {
        int nextRow;
        int pageNumber;
        public GridEXPrintDocument() { }
        public GridEX GridEX { get; set; }
        public bool PrintCollapsedRows { get; set; } = true;
        public bool FitColumns { get; set; }
        public bool RepeatHeaders { get; set; } = true;
        public bool PrintHierarchical { get; set; }
        public string PageHeaderLeft { get; set; }
        public string PageHeaderCenter { get; set; }
        public string PageHeaderRight { get; set; }
        /// <summary>
        /// The footer texts and PageFooterFont are kept but never printed in this stub, unlike
        /// Janus, which prints them at the foot of each page.
        /// </summary>
        public string PageFooterLeft { get; set; }
        public string PageFooterCenter { get; set; }
        public string PageFooterRight { get; set; }
        public Font PageHeaderFont { get; set; }
        public Font PageFooterFont { get; set; }
        /// <summary>Number of the page being printed.</summary>
        public int Page { get { return pageNumber; } }

        protected override void OnBeginPrint(PrintEventArgs e) { nextRow = 0; pageNumber = 0; base.OnBeginPrint(e); }

        /// <summary>
        /// FitColumns, RepeatHeaders, PrintCollapsedRows and PrintHierarchical are never read here.
        /// Column captions are printed on every page, and the columns are shrunk to the margins
        /// whenever they are wider, whatever these say. Rows print as the flat list GetRows gives.
        /// In Janus these settings choose whether the columns fit the page, whether the headers
        /// repeat and which rows print.
        /// </summary>
        protected override void OnPrintPage(PrintPageEventArgs e)
        {
            pageNumber++;
            base.OnPrintPage(e);
            var g = GridEX;
            if (g == null) { e.HasMorePages = false; return; }
            var font = g.Font ?? SystemFonts.DefaultFont;
            var bounds = e.MarginBounds;
            float y = bounds.Top;
            var hf = PageHeaderFont ?? font;
            float lh = hf.GetHeight(e.Graphics);
            if (!string.IsNullOrEmpty(PageHeaderLeft)) e.Graphics.DrawString(PageHeaderLeft, hf, Brushes.Black, bounds.Left, y);
            if (!string.IsNullOrEmpty(PageHeaderCenter)) { var sz = e.Graphics.MeasureString(PageHeaderCenter, hf); e.Graphics.DrawString(PageHeaderCenter, hf, Brushes.Black, bounds.Left + (bounds.Width - sz.Width) / 2, y); }
            if (!string.IsNullOrEmpty(PageHeaderRight)) { var sz = e.Graphics.MeasureString(PageHeaderRight, hf); e.Graphics.DrawString(PageHeaderRight, hf, Brushes.Black, bounds.Right - sz.Width, y); }
            y += lh * 1.5f;
            var cols = new List<GridEXColumn>();
            foreach (GridEXColumn c in g.RootTable.Columns.Ordered) if (c.Visible && !c.ActAsSelector) cols.Add(c);
            float total = 0; foreach (var c in cols) total += Math.Max(c.Width, 20);
            float scale = total > bounds.Width ? bounds.Width / total : 1f;
            float rowH = font.GetHeight(e.Graphics) + 4;
            float x = bounds.Left;
            foreach (var c in cols)
            {
                float w = Math.Max(c.Width, 20) * scale;
                e.Graphics.DrawString(c.Caption, new Font(font, FontStyle.Bold), Brushes.Black, new RectangleF(x, y, w, rowH));
                x += w;
            }
            y += rowH;
            e.Graphics.DrawLine(Pens.Black, bounds.Left, y, bounds.Right, y);
            var rows = g.GetRows();
            while (nextRow < rows.Length && y + rowH <= bounds.Bottom)
            {
                x = bounds.Left;
                foreach (var c in cols)
                {
                    float w = Math.Max(c.Width, 20) * scale;
                    e.Graphics.DrawString(rows[nextRow].Cells[c].Text, font, Brushes.Black, new RectangleF(x, y, w, rowH));
                    x += w;
                }
                y += rowH; nextRow++;
            }
            e.HasMorePages = nextRow < rows.Length;
        }
    }
}

namespace Janus.Windows.GridEX.Export
{
    /// <summary>Writes the visible rows of a grid to a stream as an Excel-readable XML spreadsheet.</summary>
    public class GridEXExporter : Component
    {
        public GridEXExporter() { }
        public GridEXExporter(IContainer container) { container?.Add(this); }
        public GridEX GridEX { get; set; }
        public string SheetName { get; set; } = "Sheet1";
        public bool IncludeHeaders { get; set; } = true;

        public void Export(System.IO.Stream stream)
        {
            var g = GridEX;
            var w = new System.IO.StreamWriter(stream, System.Text.Encoding.UTF8);
            w.WriteLine("<?xml version=\"1.0\"?><Workbook xmlns=\"urn:schemas-microsoft-com:office:spreadsheet\" xmlns:ss=\"urn:schemas-microsoft-com:office:spreadsheet\">");
            w.WriteLine("<Worksheet ss:Name=\"" + System.Security.SecurityElement.Escape(SheetName) + "\"><Table>");
            if (g != null)
            {
                var cols = new List<GridEXColumn>();
                foreach (GridEXColumn c in g.RootTable.Columns.Ordered) if (c.Visible && !c.ActAsSelector) cols.Add(c);
                if (IncludeHeaders)
                {
                    w.Write("<Row>");
                    foreach (var c in cols) w.Write("<Cell><Data ss:Type=\"String\">" + System.Security.SecurityElement.Escape(c.Caption) + "</Data></Cell>");
                    w.WriteLine("</Row>");
                }
                foreach (var r in g.GetRows())
                {
                    w.Write("<Row>");
                    foreach (var c in cols)
                    {
                        object v = r.Cells[c].Value;
                        bool num = DataHelper.IsNumeric(v) && !c.HasValueList;
                        string text = num ? Convert.ToString(v, CultureInfo.InvariantCulture) : r.Cells[c].Text;
                        w.Write("<Cell><Data ss:Type=\"" + (num ? "Number" : "String") + "\">" + System.Security.SecurityElement.Escape(text) + "</Data></Cell>");
                    }
                    w.WriteLine("</Row>");
                }
            }
            w.WriteLine("</Table></Worksheet></Workbook>");
            w.Flush();
        }
    }
}
