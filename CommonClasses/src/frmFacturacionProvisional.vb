''' <summary>
''' Shows the sales invoices a billing process proposes (work orders, projects, till closings)
''' before they are created, so the user can check them and change their date. The proposal table
''' of the process is bound to the grid, so a changed date is in the caller's table after Aceptar;
''' changing an invoice date also sets its declaration date and its fiscal year (the default open
''' year with VAT that covers the date). Aceptar is refused while an invoice has no date or no fiscal
''' year for its date; the result tells the caller whether to create the invoices.
''' </summary>
Public Class frmFacturacionProvisional

    Private Const cnTablaEjercicio As String = "tbMaestroEjercicio"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shows the proposed invoices and returns how the dialog was closed. With no invoices only
    ''' Cancelar can close it.
    ''' </summary>
    Public Function AbrirFormulario(ByRef dtFacturas As DataTable) As DialogResult
        Me.cmbOK.Enabled = Not dtFacturas Is Nothing AndAlso dtFacturas.Rows.Count > 0
        Me.jngDatos.DataSource = dtFacturas
        Return Me.ShowDialog()
    End Function

    ''' <summary>
    ''' The default fiscal year (with VAT, not closed) whose dates cover the given date; an empty
    ''' string when there is none.
    ''' </summary>
    Private Function EjercicioPredeterminado(ByVal dtmFecha As Date) As String
        Dim f As New Filter
        f.Add(New DateFilterItem("FechaDesde", FilterOperator.LessThanOrEqual, dtmFecha.Date))
        f.Add(New DateFilterItem("FechaHasta", FilterOperator.GreaterThanOrEqual, dtmFecha.Date))
        f.Add(New BooleanFilterItem("AIva", True))
        f.Add(New BooleanFilterItem("EjercicioCerrado", False))
        Dim dt As DataTable = New DataEngine().Filter(cnTablaEjercicio, f, "IDEjercicio, Predeterminado", "Predeterminado DESC, FechaDesde")
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return String.Empty
        Return dt.Rows(0)("IDEjercicio") & String.Empty
    End Function

    Private Sub jngDatos_UpdatingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles jngDatos.UpdatingCell
        If e.Column.Key <> "FechaFactura" Then Exit Sub
        If Not IsDate(e.Value) Then
            ExpertisApp.GenerateMessage("La Fecha no es válida.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
            Exit Sub
        End If
        If Me.jngDatos.Columns.Contains("FechaParaDeclaracion") Then Me.jngDatos.SetValue("FechaParaDeclaracion", e.Value)
        If Me.jngDatos.Columns.Contains("IDEjercicio") Then Me.jngDatos.SetValue("IDEjercicio", EjercicioPredeterminado(CDate(e.Value)))
    End Sub

    Private Sub cmbOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOK.Click
        Me.jngDatos.UpdateData()
        Dim dt As DataTable = CType(Me.jngDatos.DataSource, DataTable)
        If dt Is Nothing Then Exit Sub
        For Each dr As DataRow In dt.Select()
            If Not IsDate(dr("FechaFactura")) Then
                ExpertisApp.GenerateMessage("Debe indicar la Fecha de todas las Facturas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If EjercicioPredeterminado(CDate(dr("FechaFactura"))).Length = 0 Then
                ExpertisApp.GenerateMessage("No está configurado correctamente el Ejercicio de la fecha:| .|Por favor, revise los datos del ejercicio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, dr("FechaFactura"), vbNewLine)
                Exit Sub
            End If
        Next
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
