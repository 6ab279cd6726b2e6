''' <summary>
''' Prints the invoice's documents: the reports of the invoice screen's program (its descriptor's
''' reports) are listed, all checked; Imprimir prints each checked one for the invoice (IDFactura)
''' through the report service.
''' </summary>
Public Class FrmImprimirDocs

    Public IDProgram As Guid
    Public NFactura As String
    Public IDFactura As Integer

    Private mReports As New List(Of ReportInfo)

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub FrmImprimirDocs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = "Imprimir documentación de la factura " & NFactura
        Dim pd As ProgramDescriptor = ExpertisApp.ProgramDescriptor(IDProgram)
        If Not pd Is Nothing AndAlso Not pd.Reports Is Nothing Then
            For Each ri As ReportInfo In pd.Reports
                mReports.Add(ri)
                Me.lstInformes.Items.Add(IIf(Length(ri.Caption) > 0, ri.Caption, ri.Alias), True)
            Next
        End If
        Me.btnImprimir.Enabled = mReports.Count > 0
    End Sub

    Private Sub btnImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        For i As Integer = 0 To mReports.Count - 1
            If Me.lstInformes.GetItemChecked(i) Then
                Dim rpt As New Report(mReports(i))
                rpt.Filter.Add(New NumberFilterItem("IDFactura", FilterOperator.Equal, IDFactura))
                ExpertisApp.OpenReport(rpt)
            End If
        Next
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
