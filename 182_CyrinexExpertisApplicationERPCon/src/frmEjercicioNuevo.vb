' Shows a modal form that gathers the settings for a new consolidation exercise and hands them to
' the business layer to create it. The accept handler first asks the consolidation layer whether
' the country differs, and that answer decides whether the non-consolidated model and new exercise
' are required and copied. Fields are checked in a fixed order, and only the first empty one is
' reported and focused before the handler returns. The previous-year search fills both model
' combos, on selection change or on validation, from the IDEjercicioOrigen and IDEjercicio columns
' of the chosen row.
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Consolidacion

''' <summary>
''' Funcion que genera un nuevo ejercicio para consolidaciones
''' </summary>
Public Class frmEjercicioNuevo
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Métodos públicos"

    ''' <summary>
    ''' Blocks the caller until the form closes, either after a successful creation or on cancel.
    ''' </summary>
    Public Sub MainFunction()
        ShowDialog()
    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click

        Dim IDPais As String
        ' The Boolean result gates the two non-consolidated checks below and whether those two
        ' fields are copied onto the request.
        Dim CambioPais As Boolean = ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf ConsolidaPGCPais.CambioPais, IDPais)

        ' The consolidated model and new ID checks carry no CambioPais condition, so they are
        ' required in every case.
        If Length(Me.cbxEjercicioModelo.Text) = 0 And CambioPais Then
            ExpertisApp.GenerateMessage("Debe introducir el último Ejercicio Contable.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.cbxEjercicioModelo.Focus()
            Exit Sub
        ElseIf Length(Me.cbxEjercicioConsolidadoModelo.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe introducir el último Ejercicio Contable consolidado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.cbxEjercicioConsolidadoModelo.Focus()
            Exit Sub
        ElseIf Length(Me.txtIDEjercicio.Text) = 0 And CambioPais Then
            ExpertisApp.GenerateMessage("Debe introducir el nuevo Ejercicio Contable.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtIDEjercicio.Focus()
            Exit Sub
        ElseIf Length(Me.txtIDEjercicioConsolidado.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe introducir el nuevo Ejercicio Contable consolidado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtIDEjercicioConsolidado.Focus()
            Exit Sub
        ElseIf Length(Me.cbxFechaDesde.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe introducir una Fecha de comienzo del ejercicio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.cbxFechaDesde.Focus()
            Exit Sub
        ElseIf Length(Me.cbxFechaHasta.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe introducir una Fecha de fin del ejercicio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.cbxFechaHasta.Focus()
            Exit Sub
        ElseIf Length(Me.cbxIDMoneda.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe introducir la moneda en la que se va a consolidar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.cbxIDMoneda.Focus()
            Exit Sub
        ElseIf Me.nbxCambioAplicado.Value = 0 Then
            Me.nbxCambioAplicado.Value = 1
            Exit Sub
        Else
            Dim Ejercicio As New CrearEjercicio()
            ' Without a country change the model and new IDs stay unset on the request, matching
            ' the checks skipped above.
            If CambioPais Then
                Ejercicio.IDEjercicioModelo = Me.cbxEjercicioModelo.Text
                Ejercicio.IDEjercicio = Me.txtIDEjercicio.Text
            End If
            Ejercicio.IDEjercicioConsolidadoModelo = Me.cbxEjercicioConsolidadoModelo.Text
            Ejercicio.IDEjercicioConsolidado = Me.txtIDEjercicioConsolidado.Text
            Ejercicio.FechaDesde = CType(Me.cbxFechaDesde.Value, Date)
            Ejercicio.FechaHasta = CType(Me.cbxFechaHasta.Value, Date)
            Ejercicio.IDMoneda = Me.cbxIDMoneda.Text
            Ejercicio.Cambio = CType(Me.nbxCambioAplicado.Value, Double)
            ' The year comes from the start date only, so an exercise running from mid-year into
            ' the next is filed under its starting year.
            Ejercicio.Año = Year(CType(Me.cbxFechaDesde.Value, Date))
            Ejercicio.PaisDiferente = CambioPais
            ExpertisApp.ExecuteTask(Of CrearEjercicio)(AddressOf ConsolidaDCManiobra.CrearEjercicioNuevo, Ejercicio)
            ' Reached only after the creation task call returns, so the form stays open while it
            ' runs.
            Me.Close()
        End If

    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub

    Private Sub AdvAñoAnterior_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvAñoAnterior.SelectionChanged
        ' An empty or cleared selection leaves both combos unchanged; only the first selected row
        ' is used.
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            ' Concatenating String.Empty turns a DBNull column into an empty string instead of
            ' failing the assignment.
            Me.cbxEjercicioModelo.Value = e.Selected.Rows(0)("IDEjercicioOrigen") & String.Empty
            Me.cbxEjercicioConsolidadoModelo.Value = e.Selected.Rows(0)("IDEjercicio") & String.Empty
        End If
    End Sub

    Private Sub AdvAñoAnterior_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvAñoAnterior.Validated
        ' Repeats the selection-change mapping when the search control is validated, so the combos
        ' match its current row even if no selection event fired.
        If Not Me.AdvAñoAnterior.SelectedRow Is Nothing Then

            Me.cbxEjercicioModelo.Value = Me.AdvAñoAnterior.SelectedRow("IDEjercicioOrigen") & String.Empty
            Me.cbxEjercicioConsolidadoModelo.Value = Me.AdvAñoAnterior.SelectedRow("IDEjercicio") & String.Empty
        End If
    End Sub

#End Region

End Class
