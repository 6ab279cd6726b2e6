' A form that previews a Crystal Reports document in the viewer control crv and drives it from a
' Janus command bar. The caller sets ReportManager and then calls ShowPreview, which binds the
' report source, shows the form and enables the toolbar. Export, mail and print are handed to the
' manager. Page moves, search and zoom act on the viewer directly. The GoToPage box and the
' viewer's Navigate event keep the page number in step, and a flag stops each from setting off the
' other.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports Cyrinex.Expertis.Engine.UI.Resources
Imports Cyrinex.Expertis.Engine.BE
Imports Janus.Windows.UI
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.UI.Dock

Friend Class ReportViewer

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        Export.Icon = SaveIcon
        ExportToMail.Icon = ExportIcon
        Print.Icon = PrintIcon
        GoFirstPage.Icon = GoFirstIcon
        GoPreviousPage.Icon = GoPreviousIcon
        GoNextPage.Icon = GoNextIcon
        GoLastPage.Icon = GoLastIcon
        Search.Icon = FilterIcon

        ' The toolbar starts disabled so that no command runs before a report is bound; only
        ' ShowPreview turns it on.
        ReportViewerToolbar.Enabled = False
        Me.Icon = ExpertisRelieveIcon

    End Sub

    Private mReportManager As ReportManager

    ''' <summary>
    ''' Write-only; until it is set, ShowPreview does nothing and the export, mail and print buttons
    ''' ignore clicks.
    ''' </summary>
    Public WriteOnly Property ReportManager() As ReportManager
        Set(ByVal Value As ReportManager)
            mReportManager = Value
        End Set
    End Property

    Public Sub ShowPreview()
        crv.Dock = DockStyle.Fill
        ' With no manager the form is never shown and the toolbar stays disabled.
        If mReportManager Is Nothing = False Then
            crv.ReportSource = mReportManager.ReportSource
            Me.Show()
            ReportViewerToolbar.Enabled = True
        End If
    End Sub

    Private Sub crv_Error(ByVal source As Object, ByVal e As CrystalDecisions.Windows.Forms.ExceptionEventArgs) Handles crv.Error
        ' Only an InternalException whose Source is the DataSetConversion component is
        ' intercepted; any other viewer error falls through to the viewer's own handling.
        If e.Exception.GetType Is GetType(InternalException) Then
            If e.Exception.Source = "CrystalDecisions.ReportAppServer.DataSetConversion" Then
                ' Marking it handled suppresses the viewer's default error display, and the
                ' exception thrown next carries the message returned by GetMessageText instead.
                e.Handled = True
                Dim objAppSrv As New Cyrinex.Expertis.Engine.BE.ApplicationService
                Throw New Exception(objAppSrv.GetMessageText("No se pudo recuperar los datos de la base de datos. Compruebe que el origen de datos exista en la base de datos actual."))
            End If
        End If
    End Sub

    Private Sub Export_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Export.Click
        If Not mReportManager Is Nothing Then
            mReportManager.ExportToDiskFromViewer()
        End If
    End Sub

    Private Sub ExportToMail_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ExportToMail.Click
        If Not mReportManager Is Nothing Then
            mReportManager.ExportToMailFromViewer()
        End If
    End Sub

    Private Sub Print_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Print.Click
        If Not mReportManager Is Nothing Then
            mReportManager.PrintFromViewer()
        End If
    End Sub

    Private Sub GoFirstPage_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles GoFirstPage.Click
        crv.ShowFirstPage()
    End Sub

    Private Sub GoPreviousPage_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles GoPreviousPage.Click
        crv.ShowPreviousPage()
    End Sub

    Private Sub GoNextPage_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles GoNextPage.Click
        crv.ShowNextPage()
    End Sub

    Private Sub GoLastPage_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles GoLastPage.Click
        crv.ShowLastPage()
    End Sub

    Private Sub Search_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Search.Click
        ' An empty search box is ignored. When SearchForText returns False, there is no further
        ' match, and the user is told the search has finished.
        If Len(SearchText.GetTextBox.Text) > 0 Then
            If crv.SearchForText(SearchText.GetTextBox.Text) = False Then
                ExpertisApp.GenerateMessage("Ha finalizado la búsqueda en el documento.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        End If
    End Sub

    Private Sub Zoom_ControlValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Zoom.ControlValueChanged
        ' NotInList means the user typed a value that is not one of the items. For example, "120"
        ' zooms to 120%, while "500" or "abc" is silently ignored.
        If Zoom.GetUIComboBox.NotInList = True Then
            If IsNumeric(Zoom.GetUIComboBox.Text) Then
                If CLng(Zoom.GetUIComboBox.Text) >= 25 And CLng(Zoom.GetUIComboBox.Text) <= 400 Then
                    crv.Zoom(CLng(Zoom.GetUIComboBox.Text))
                End If
            End If
        Else
            ' A picked item passes its stored value; the first two items carry 1 and 2 rather than
            ' percentages.
            crv.Zoom(Zoom.GetUIComboBox.SelectedValue)
        End If
    End Sub

    Private Sub ReportViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' DropDown style lets the user type a value, which is what feeds the NotInList branch of
        ' Zoom_ControlValueChanged.
        Zoom.GetUIComboBox.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDown
        Zoom.GetUIComboBox.Items.Add("Ancho de página", 1)
        Zoom.GetUIComboBox.Items.Add("Toda la página", 2)
        Zoom.GetUIComboBox.Items.Add("400%", 400)
        Zoom.GetUIComboBox.Items.Add("300%", 300)
        Zoom.GetUIComboBox.Items.Add("200%", 200)
        Zoom.GetUIComboBox.Items.Add("150%", 150)
        Dim defaultItem As Janus.Windows.EditControls.UIComboBoxItem = Zoom.GetUIComboBox.Items.Add("100%", 100)
        Zoom.GetUIComboBox.Items.Add("75%", 75)
        Zoom.GetUIComboBox.Items.Add("50%", 50)
        Zoom.GetUIComboBox.Items.Add("25%", 25)
        Zoom.GetUIComboBox.SelectedItem = defaultItem
        ' GoToPage
        GoToPage.ControlValue = crv.GetCurrentPageNumber.ToString
    End Sub

    ''' <summary>
    ''' Raised only while crv_Navigate writes the page number, so that GoToPage_ControlValueChanged
    ''' does not call ShowNthPage back into the viewer.
    ''' </summary>
    Private mDisabledGoToPageEvent As Boolean

    Private Sub GoToPage_ControlValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles GoToPage.ControlValueChanged
        If mDisabledGoToPageEvent = False Then
            ' Numeric input jumps to that page. Anything else is replaced by the current page
            ' number, so typing "x" on page 3 puts "3" back.
            If IsNumeric(e.Command.ControlValue) Then
                crv.ShowNthPage(e.Command.ControlValue)
            Else
                e.Command.ControlValue = crv.GetCurrentPageNumber.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs for every page change, whether from the toolbar buttons, GoToPage or the viewer itself,
    ''' so the box always shows the page now displayed.
    ''' </summary>
    Private Sub crv_Navigate(ByVal source As Object, ByVal e As CrystalDecisions.Windows.Forms.NavigateEventArgs) Handles crv.Navigate
        mDisabledGoToPageEvent = True
        GoToPage.ControlValue = e.NewPageNumber.ToString
        mDisabledGoToPageEvent = False
    End Sub


End Class
