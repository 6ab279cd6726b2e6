''' <summary>
''' Lets the user pick where a report goes (preview, disk file, mail or printer) and its export
''' format, and passes these choices to and from the caller through properties. The caller sets
''' ExportType, FormatType and ReportType before showing the dialog. On load, the stored destination
''' decides which option is checked and the stored format decides which combo entry is selected. OK
''' writes the choices back into the same fields and returns DialogResult.OK, while Cancel leaves
''' them as they were. The format combo is enabled only for file and email destinations, and the
''' destination handler leaves it alone in network execution mode.
''' </summary>
Friend Class PromptUserDialog

    Private mExportType As ReportExportDestinationType

    Public Property ExportType() As ReportExportDestinationType
        Get
            Return Me.mExportType
        End Get
        Set(ByVal Value As ReportExportDestinationType)
            Me.mExportType = Value
        End Set
    End Property

    Public Shadows Property ReportType() As Cyrinex.Expertis.Engine.ReportType
        Get
            Return Me.mReportType
        End Get
        Set(ByVal Value As Cyrinex.Expertis.Engine.ReportType)
            ' Besides storing the value, this enables the copies control and the auxiliary table
            ' group only for table reports, so it relies on the controls built in the constructor.
            Me.mReportType = Value
            Dim x As Boolean
            x = (Value = Cyrinex.Expertis.Engine.ReportType.TableReport)
            Me.Copies.Enabled = x
            Me.AuxiliarTableGroupBox.Enabled = x
        End Set
    End Property
    Private mReportType As Cyrinex.Expertis.Engine.ReportType
    ''' <summary>
    ''' PDF is preselected in the combo when the caller sets no format.
    ''' </summary>
    Private mFormatType As ReportExportFormatType = ReportExportFormatType.PDF

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.Icon = Resources.ExpertisRelieveIcon
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CcButton.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ReportExportOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting Checked raises the shared CheckedChanged handler, so the combo's enabled state
        ' follows the initial destination.
        Me.OptionPreview.Checked = (Me.mExportType = ReportExportDestinationType.NoDestination)
        Me.OptionFile.Checked = (Me.mExportType = ReportExportDestinationType.DiskFile)
        Me.OptionEmail.Checked = (Me.mExportType = ReportExportDestinationType.Mail)
        Me.OptionPrint.Checked = (Me.mExportType = ReportExportDestinationType.Printer)

        Me.FormatCombo.DataSource = EnumData.EnumView(GetType(CrystalDecisions.Shared.ExportFormatType))
        Me.FormatCombo.ValueMember = "Value"
        Me.FormatCombo.DisplayMember = "Text"
        ' The enum is converted to an integer to match the Value member used by the combo.
        Me.FormatCombo.Value = CInt(mFormatType)

        ' With Crystal Enterprise in network mode the format is locked, and the CheckedChanged
        ' handler never re-enables it because it skips network mode.
        If ExpertisApp.SessionDescriptor.UseReportService = UseReportServiceValue.CrystalEnterprise And ExpertisApp.SessionDescriptor.ReportExecutionMode = ReportExecutionMode.Network Then
            Me.FormatCombo.Enabled = False
            Me.FormatLabel.Enabled = Me.FormatCombo.Enabled
        End If
        ExpertisApp.TraslateForm(Me)
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        ' If no option is checked, the destination keeps the value it had when the dialog opened.
        If Me.OptionPreview.Checked Then
            mExportType = ReportExportDestinationType.NoDestination
        ElseIf Me.OptionFile.Checked Then
            mExportType = ReportExportDestinationType.DiskFile
        ElseIf Me.OptionEmail.Checked Then
            mExportType = ReportExportDestinationType.Mail
        ElseIf Me.OptionPrint.Checked Then
            mExportType = ReportExportDestinationType.Printer
        End If
        ' The combo's integer value is cast back to the format enum.
        Me.FormatType = CType(Me.FormatCombo.Value, ReportExportFormatType)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Public Property FormatType() As ReportExportFormatType
        Get
            Return Me.mFormatType
        End Get
        Set(ByVal Value As ReportExportFormatType)
            Me.mFormatType = Value
        End Set
    End Property

    Private Sub OptionEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionPrint.CheckedChanged, OptionPreview.CheckedChanged, OptionFile.CheckedChanged, OptionEmail.CheckedChanged
        ' Choosing File or Email enables the format combo; for example, choosing Printer disables
        ' it.
        If ExpertisApp.SessionDescriptor.ReportExecutionMode <> ReportExecutionMode.Network Then
            Me.FormatCombo.Enabled = (OptionFile.Checked Or OptionEmail.Checked)
            Me.FormatLabel.Enabled = Me.FormatCombo.Enabled
        End If
    End Sub
End Class
