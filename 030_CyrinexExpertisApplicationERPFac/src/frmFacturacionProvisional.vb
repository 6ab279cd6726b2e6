' Shows invoice rows in a modal grid so the user can complete the supplier invoice number and
' dates, then checks them before closing with OK. Either entry method binds the caller's table,
' enables OK only when there are rows, can lock FechaFactura, and shows the form. While the user
' edits, the cell-update handler checks dates, copies FechaFactura into FechaParaDeclaracion and
' recomputes IDEjercicio. OK commits pending edits and checks every row. Option Compare Text makes
' the string comparisons here, such as the column-key Select Case, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmFacturacionProvisional

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Binds the caller's own table, so grid edits land in it. With a Nothing or empty table, OK
    ''' stays disabled and only Cancel can close the form.
    ''' </summary>
    Public Function MainFunction(ByRef DtFacturas As DataTable) As DialogResult
        If Not DtFacturas Is Nothing AndAlso DtFacturas.Rows.Count > 0 Then
            Me.cmbOK.Enabled = True
        Else
            Me.cmbOK.Enabled = False
        End If
        Me.jngDatos.DataSource = DtFacturas
        Me.jngDatos.ReQuery()
        ' When the ControlarFechaFCProveedor parameter is on, FechaFactura becomes read-only and
        ' is filled from SuFechaFactura in UpdatingCell instead. Nothing here sets it back to
        ' editable.
        Dim ControlarFechaFcProveedor As Boolean = CType(New Cyrinex.Expertis.Business.General.Parametro, Cyrinex.Expertis.Business.General.Parametro).ControlarFechaFCProveedor
        If ControlarFechaFcProveedor = True Then
            jngDatos.Columns.Item("FechaFactura").EditType = Janus.Windows.GridEX.EditType.NoEdit
        End If
        Return Me.ShowDialog()
    End Function
    ''' <summary>
    ''' Behaves the same as MainFunction; only the OK-enabling condition is written the other way
    ''' round.
    ''' </summary>
    Public Function AbrirFormulario(ByRef dtFacturas As DataTable) As DialogResult
        If dtFacturas Is Nothing OrElse dtFacturas.Rows.Count <= 0 Then
            Me.cmbOK.Enabled = False
        Else
            Me.cmbOK.Enabled = True
        End If

        Me.jngDatos.DataSource = dtFacturas
        Me.jngDatos.ReQuery()

        Dim ControlarFechaFcProveedor As Boolean = CType(New Cyrinex.Expertis.Business.General.Parametro, Cyrinex.Expertis.Business.General.Parametro).ControlarFechaFCProveedor
        If ControlarFechaFcProveedor = True Then
            jngDatos.Columns.Item("FechaFactura").EditType = Janus.Windows.GridEX.EditType.NoEdit
        End If

        Return Me.ShowDialog()
    End Function
    ''' <summary>
    ''' Runs before a cell edit is committed. Setting e.Cancel rejects the edit and keeps the user
    ''' in the cell.
    ''' </summary>
    Private Sub jngDatos_UpdatingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles jngDatos.UpdatingCell
        With Me.jngDatos
            Select Case e.Column.Key
                Case "SuFechaFactura", "FechaFactura"
                    If Not IsDate(.GetValue(e.Column.Key)) Then
                        ExpertisApp.GenerateMessage("La Fecha no es válida.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        e.Cancel = True
                    ElseIf e.Column.Key = "FechaFactura" AndAlso Length(.GetValue("FechaFactura")) > 0 Then
                        .SetValue("FechaParaDeclaracion", e.Value)
                        If ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf Business.Negocio.NegocioGeneral.ContadorB, CStr(Me.jngDatos.GetValue("IDContador"))) Then
                            .SetValue("IDEjercicio", ExpertisApp.ExecuteTask(Of Date, String)(AddressOf Business.Financiero.EjercicioContable.PredeterminadoB, CDate(e.Value)))
                        Else
                            .SetValue("IDEjercicio", ExpertisApp.ExecuteTask(Of Date, String)(AddressOf Business.Financiero.EjercicioContable.Predeterminado, CDate(e.Value)))
                        End If
                    ElseIf e.Column.Key = "SuFechaFactura" AndAlso Length(.GetValue("SuFechaFactura")) > 0 Then
                        Dim ControlarFechaFcProveedor As Boolean = CType(New Cyrinex.Expertis.Business.General.Parametro, Cyrinex.Expertis.Business.General.Parametro).ControlarFechaFCProveedor
                        If ControlarFechaFcProveedor = True Then
                            .SetValue("FechaFactura", e.Value)
                            .SetValue("FechaParaDeclaracion", e.Value)
                            If ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf Business.Negocio.NegocioGeneral.ContadorB, CStr(Me.jngDatos.GetValue("IDContador"))) Then
                                .SetValue("IDEjercicio", ExpertisApp.ExecuteTask(Of Date, String)(AddressOf Business.Financiero.EjercicioContable.PredeterminadoB, CDate(e.Value)))
                            Else
                                .SetValue("IDEjercicio", ExpertisApp.ExecuteTask(Of Date, String)(AddressOf Business.Financiero.EjercicioContable.Predeterminado, CDate(e.Value)))
                            End If
                        End If
                    End If
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Commits pending grid edits first so the checks see the latest values. The first failing row
    ''' shows a message and exits with the form still open. For example, if row 2 of 3 lacks
    ''' SuFactura, row 3 is never checked.
    ''' </summary>
    Private Sub cmbOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOK.Click
        If Me.jngDatos.DataChanged Then
            Me.jngDatos.Update()
        End If
        If Not Me.jngDatos.DataSource Is Nothing Then
            Dim dt As DataTable = CType(Me.jngDatos.DataSource, DataTable)
            If dt.Rows.Count > 0 Then
                ' Select with no filter returns the table's current rows and leaves deleted rows
                ' out.
                Dim aFras() As DataRow = dt.Select
                Dim i As Integer
                For i = 0 To aFras.Length - 1
                    With aFras(i)
                        If Length(.Item("SuFactura")) = 0 OrElse _
                        Length(.Item("SuFechaFactura")) = 0 Then
                            ExpertisApp.GenerateMessage("Debe completar todos los datos nº factura proveedor y fecha", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        ElseIf CBool(ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf Business.Negocio.NegocioGeneral.ContadorB, CStr(.Item("IDContador")))) Then
                            If Length(ExpertisApp.ExecuteTask(Of Date, String)(AddressOf Business.Financiero.EjercicioContable.PredeterminadoB, CDate(.Item("FechaFactura")))) = 0 Then
                                Dim mensaje As String = "No está configurado correctamente el Ejercicio de la fecha:| .|Por favor, revise los datos del ejercicio."
                                ExpertisApp.GenerateMessage(mensaje, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, .Item("FechaFactura"), vbNewLine)
                                Exit Sub
                            End If
                        Else
                            If Length(ExpertisApp.ExecuteTask(Of Date, String)(AddressOf Business.Financiero.EjercicioContable.Predeterminado, CDate(.Item("FechaFactura")))) = 0 Then
                                Dim mensaje As String = "No está configurado correctamente el Ejercicio de la fecha:| .|Por favor, revise los datos del ejercicio."
                                ExpertisApp.GenerateMessage(mensaje, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, .Item("FechaFactura"), vbNewLine)
                                Exit Sub
                            End If
                        End If
                    End With
                Next
            End If
            ' Reached once every row passes, or when the table is empty. Setting DialogResult
            ' closes the modal form and returns OK from ShowDialog. If DataSource is Nothing, the
            ' click does nothing.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
    ''' <summary>
    ''' Closes the form and returns Cancel. Edits already written to the bound table are not undone
    ''' here.
    ''' </summary>
    Private Sub cmbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
