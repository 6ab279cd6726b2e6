// Stand-in for the CrystalDecisions.Windows.Forms namespace of the Crystal Reports runtime (the report
// viewer control). No report layout is rendered: the viewer shows the plain text summary of the
// document (file, selection formula, parameters, formulas and data) as one page.
using System;
using System.Drawing;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;

namespace CrystalDecisions.Windows.Forms
{
    public enum ToolPanelViewType { None = 0, GroupTree = 1, ParameterPanel = 2 }

    public class ExceptionEventArgs : EventArgs
    {
        public ExceptionEventArgs(Exception exception) { Exception = exception; }
        public Exception Exception { get; private set; }
        public bool Handled { get; set; }
    }

    public delegate void ExceptionEventHandler(object source, ExceptionEventArgs e);

    public class NavigateEventArgs : EventArgs
    {
        public NavigateEventArgs(int currentPageNumber, int newPageNumber)
        {
            CurrentPageNumber = currentPageNumber;
            NewPageNumber = newPageNumber;
        }
        public int CurrentPageNumber { get; private set; }
        public int NewPageNumber { get; private set; }
        public bool Handled { get; set; }
    }

    public delegate void NavigateEventHandler(object source, NavigateEventArgs e);

    public class CrystalReportViewer : UserControl
    {
        private readonly TextBox m_text;
        private object m_reportSource;
        private int m_currentPage = 1;
        private readonly float m_baseFontSize;

        public CrystalReportViewer()
        {
            m_text = new TextBox();
            m_text.Multiline = true;
            m_text.ReadOnly = true;
            m_text.ScrollBars = ScrollBars.Both;
            m_text.WordWrap = false;
            m_text.Dock = DockStyle.Fill;
            m_text.Font = new Font(FontFamily.GenericMonospace, 9f);
            m_baseFontSize = m_text.Font.Size;
            Controls.Add(m_text);
        }

        public event ExceptionEventHandler Error;
        public event NavigateEventHandler Navigate;

        public int ActiveViewIndex { get; set; }
        public bool DisplayGroupTree { get; set; }
        public bool DisplayToolbar { get; set; }
        public bool ShowGroupTreeButton { get; set; }
        public ToolPanelViewType ToolPanelView { get; set; }

        /// <summary>A ReportDocument (or the path of a report file) whose summary the viewer shows.</summary>
        public object ReportSource
        {
            get { return m_reportSource; }
            set
            {
                m_reportSource = value;
                m_currentPage = 1;
                try
                {
                    ReportDocument document = value as ReportDocument;
                    if (document == null && value is string)
                    {
                        document = new ReportDocument();
                        document.Load((string)value);
                    }
                    m_text.Text = document == null ? string.Empty : document.Describe(ExportFormatType.Text);
                }
                catch (Exception ex)
                {
                    var args = new ExceptionEventArgs(ex);
                    if (Error != null) Error(this, args);
                    if (!args.Handled) throw;
                }
            }
        }

        public int GetCurrentPageNumber() { return m_currentPage; }

        public void ShowFirstPage() { ShowNthPage(1); }
        public void ShowLastPage() { ShowNthPage(1); }
        public void ShowNextPage() { ShowNthPage(m_currentPage + 1); }
        public void ShowPreviousPage() { ShowNthPage(m_currentPage - 1); }

        /// <summary>The summary is a single page; any other page number stays on it.</summary>
        public void ShowNthPage(int pageNumber)
        {
            int newPage = 1;
            if (Navigate != null) Navigate(this, new NavigateEventArgs(m_currentPage, newPage));
            m_currentPage = newPage;
        }

        /// <summary>Selects the next occurrence of the text after the current selection.</summary>
        public bool SearchForText(string text)
        {
            if (string.IsNullOrEmpty(text)) return false;
            int start = m_text.SelectionStart + m_text.SelectionLength;
            int index = m_text.Text.IndexOf(text, Math.Min(start, m_text.Text.Length), StringComparison.CurrentCultureIgnoreCase);
            if (index < 0) return false;
            m_text.Select(index, text.Length);
            m_text.ScrollToCaret();
            return true;
        }

        /// <summary>Zoom factor in percent (1 and 2 are the page-width and whole-page settings).</summary>
        public void Zoom(int zoomFactor)
        {
            float size = zoomFactor > 2 ? m_baseFontSize * zoomFactor / 100f : m_baseFontSize;
            m_text.Font = new Font(m_text.Font.FontFamily, Math.Max(1f, size));
        }

        public void RefreshReport()
        {
            ReportSource = m_reportSource;
        }
    }
}
