// Stand-in for AxSHDocVw.AxWebBrowser, the Windows Forms wrapper (AxInterop.SHDocVw) of Internet
// Explorer's WebBrowser ActiveX control, which needs COM and Windows. The program navigates it to
// an Excel workbook (106 ExcelViewer, ExcelViewerAdmin), which Internet Explorer shows in place
// through Excel, toolbars and sheet tabs included. Here the workbook (.xls, .xlsx, .xlsb) is read
// with ExcelDataReader and its cells are kept (Document: one table per sheet, named as the sheet)
// and shown read-only, a tab for each sheet, under a bar naming the document. An address that is no
// workbook shows the browser's "cannot be displayed" text. Only the members the program uses.
using System;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.Windows.Forms;
using ExcelDataReader;

namespace AxSHDocVw
{
    public class AxWebBrowser : Control, ISupportInitialize
    {
        readonly ToolStrip toolbar = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden };
        readonly ToolStripLabel address = new ToolStripLabel();
        readonly TabControl sheets = new TabControl { Dock = DockStyle.Fill };
        readonly Label message = new Label { Dock = DockStyle.Fill, TextAlign = System.Drawing.ContentAlignment.MiddleCenter, Visible = false };

        public AxWebBrowser()
        {
            toolbar.Items.Add(address);
            Controls.Add(sheets);
            Controls.Add(message);
            Controls.Add(toolbar);
        }

        /// <summary>The persisted state of the ActiveX control the designer restores; kept as given.</summary>
        [Browsable(false)]
        public AxHost.State OcxState { get; set; }

        /// <summary>The address of the document shown.</summary>
        [Browsable(false)]
        public string LocationURL { get; private set; }

        /// <summary>The document shown: the workbook's cells, a table for each sheet (Nothing when the
        /// address is no workbook).</summary>
        [Browsable(false)]
        public DataSet Document { get; private set; }

        /// <summary>Raised when the document has been loaded.</summary>
        public event DWebBrowserEvents2_NavigateComplete2EventHandler NavigateComplete2;

        public void Navigate(string URL)
        {
            LocationURL = URL;
            address.Text = URL;
            Document = null;
            sheets.TabPages.Clear();
            string path = URL;
            if (Uri.TryCreate(URL, UriKind.Absolute, out Uri uri) && uri.IsFile) path = uri.LocalPath;
            try
            {
                Document = ReadWorkbook(path);
                foreach (DataTable sheet in Document.Tables)
                {
                    var page = new TabPage(sheet.TableName);
                    page.Controls.Add(new DataGridView
                    {
                        Dock = DockStyle.Fill, DataSource = sheet, ReadOnly = true, AllowUserToAddRows = false,
                        AllowUserToDeleteRows = false, RowHeadersVisible = true
                    });
                    sheets.TabPages.Add(page);
                }
                message.Visible = false;
                sheets.Visible = true;
            }
            catch (Exception ex) when (ex is IOException || ex is UnauthorizedAccessException || ex is ArgumentException
                                       || ex is NotSupportedException || ex is ExcelDataReader.Exceptions.ExcelReaderException)
            {
                // As the browser does: the page says the address can't be shown; no error is raised.
                message.Text = "No se puede mostrar la página." + Environment.NewLine + URL + Environment.NewLine + ex.Message;
                message.Visible = true;
                sheets.Visible = false;
            }
            NavigateComplete2?.Invoke(this, new DWebBrowserEvents2_NavigateComplete2Event(this, URL));
        }

        /// <summary>Runs a command on the document shown. The program hides the toolbars
        /// (OLECMDID_HIDETOOLBARS), which here hides the bar above the sheets.</summary>
        public void ExecWB(SHDocVw.OLECMDID cmdID, SHDocVw.OLECMDEXECOPT cmdexecopt)
        {
            switch (cmdID)
            {
                case SHDocVw.OLECMDID.OLECMDID_HIDETOOLBARS:
                    toolbar.Visible = false;
                    break;
                default:
                    throw new NotSupportedException("Comando no admitido: " + cmdID);
            }
        }

        /// <summary>Whether the bar above the document shows (hidden by OLECMDID_HIDETOOLBARS).</summary>
        [Browsable(false)]
        public bool ToolbarVisible { get { return toolbar.Visible; } }

        static DataSet ReadWorkbook(string path)
        {
            var book = new DataSet(Path.GetFileNameWithoutExtension(path));
            using (var stream = File.Open(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            using (var reader = ExcelReaderFactory.CreateReader(stream))
            {
                do
                {
                    var sheet = new DataTable(reader.Name);
                    while (reader.Read())
                    {
                        for (int c = sheet.Columns.Count; c < reader.FieldCount; c++)
                            sheet.Columns.Add(ColumnName(c), typeof(object));
                        var row = sheet.NewRow();
                        for (int c = 0; c < reader.FieldCount; c++)
                            row[c] = reader.GetValue(c) ?? DBNull.Value;
                        sheet.Rows.Add(row);
                    }
                    book.Tables.Add(sheet);
                } while (reader.NextResult());
            }
            book.AcceptChanges();
            return book;
        }

        /// <summary>Column letters as a sheet names them: A..Z, AA, AB, ...</summary>
        static string ColumnName(int index)
        {
            string name = "";
            for (index++; index > 0; index = (index - 1) / 26)
                name = (char)('A' + (index - 1) % 26) + name;
            return name;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public delegate void DWebBrowserEvents2_NavigateComplete2EventHandler(object sender, DWebBrowserEvents2_NavigateComplete2Event e);

    public class DWebBrowserEvents2_NavigateComplete2Event
    {
        public object pDisp;
        public object uRL;

        public DWebBrowserEvents2_NavigateComplete2Event(object pDisp, object uRL)
        {
            this.pDisp = pDisp;
            this.uRL = uRL;
        }
    }
}

namespace SHDocVw
{
    // Stand-in for the command enums of Interop.SHDocVw (OLE command ids and options), the values
    // the program passes.
    public enum OLECMDID
    {
        OLECMDID_HIDETOOLBARS = 24
    }

    public enum OLECMDEXECOPT
    {
        OLECMDEXECOPT_DONTPROMPTUSER = 2
    }
}
