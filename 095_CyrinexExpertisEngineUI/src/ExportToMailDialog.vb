''' <summary>
''' Lets the user choose an export format for a report attachment. The caller may preset FormatType,
''' the load handler preselects it in the combo, Send stores the chosen value back and closes with
''' OK, and Cancel closes without changing it.
''' </summary>
Friend Class ExportToMailDialog

    ''' <summary>
    ''' Defaults to PDF when the caller sets nothing.
    ''' </summary>
    Private mFormatType As ReportExportFormatType = ReportExportFormatType.PDF

    Public Property FormatType() As ReportExportFormatType
        Get
            Return mFormatType
        End Get
        Set(ByVal Value As ReportExportFormatType)
            mFormatType = Value
        End Set
    End Property

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.Icon = Resources.ExpertisRelieveIcon

    End Sub

    Private Sub ReportExportToMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.FormatCombo.DataSource = EnumData.EnumView("ExportFormatType")
        Me.FormatCombo.ValueMember = "Value"
        Me.FormatCombo.DisplayMember = "Text"
        ' Set after DataSource and ValueMember so the stored format selects its matching item.
        Me.FormatCombo.Value = CInt(Me.mFormatType)

    End Sub

    Private Sub SendButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SendButton.Click

        ' With NoFormat chosen, the dialog stays open and FormatType keeps its previous value.
        If Me.FormatCombo.Value = ReportExportFormatType.NoFormat Then

            ExpertisApp.GenerateMessage("Debe especificar un formato para el informe adjunto.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub

        End If

        Me.mFormatType = CType(Me.FormatCombo.Value, ReportExportFormatType)

        DialogResult = DialogResult.OK

        Me.Close()

    End Sub

    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CcButton.Click

        DialogResult = DialogResult.Cancel

        Me.Close()

    End Sub

End Class
