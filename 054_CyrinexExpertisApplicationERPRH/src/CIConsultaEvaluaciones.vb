' Query form that lists risk evaluation reviews and lets the user protect or unprotect the checked
' reviews or open the evaluations behind a row. On load it fills the state lists and registers the
' toolbar and grid actions. QueryExecuting turns the filter controls into the grid query. The
' company, section and trade lookups narrow each other in cascade. Both protection actions call
' the same process routine, then uncheck the rows and re-run the query so the grid shows the new
' state.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Filter
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Business.BusinessEnum


Public Class CIConsultaEvaluaciones
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()
    End Sub

#Region "Héredade de formularios"
    ''' <summary>
    ''' Setup is skipped in design mode so the designer does not run the enum and action
    ''' registration that depends on the running application.
    ''' </summary>
    Private Sub CIConsultaEvaluaciones_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            Me.LoadEnums()
            Me.LoadToolBarActions()
            Me.LoadGridActions()
        End If
    End Sub

    ''' <summary>
    ''' The grid column and the filter combo use two different enums; the combo's enum adds the
    ''' NoModificable entry that serves as "any state".
    ''' </summary>
    Private Sub LoadEnums()
        EnumData.PopulateValueList(GetType(enumModificable), Grid.Columns("Estado"))
        cboEstado.DataSource = New EnumData(GetType(enumModificableCI))
        ' NoModificable is the default and means no state filter, because QueryExecuting skips the
        ' Estado condition for that value.
        cboEstado.Value = enumModificableCI.NoModificable
    End Sub

    Private Sub LoadToolBarActions()
        FormActions.Add("Proteger Revisión", AddressOf AccionProtegerRevision, ExpertisApp.GetIcon("Lock.ico"))
        FormActions.Add("Desproteger Revisión", AddressOf AccionDesprotegerRevision, ExpertisApp.GetIcon("lock_open.ico"))
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Evaluaciones", AddressOf AccionAbrirEvaluaciones, ExpertisApp.GetIcon("note_edit.ico"))
    End Sub

    ''' <summary>
    ''' The process runs only when the dialog returns OK and a closing date was entered. With OK and
    ''' an empty date, nothing is run and no message is shown, but the rows are still unchecked and
    ''' the grid reloaded.
    ''' </summary>
    Private Sub AccionProtegerRevision()
        Dim dt As DataTable = Me.Grid.CheckedRecords

        If Not (dt Is Nothing OrElse dt.Rows.Count <= 0) Then

            ' 1) Cargar formulario que pide fecha de cierre de la revisión
            Dim frmFechacierre As New frmFechaCierreRevision
            ' The dialog is modal, so the code below waits until the user closes it.
            frmFechacierre.ShowDialog()

            ' 2) Ejecutar el proceso
            If frmFechacierre.DialogResult = DialogResult.OK Then

                If Engine.Global.Length(frmFechacierre.cbxFechaCierre.Value) > 0 Then
                    Dim data As New ProcesosEvaluacionRiesgos.dataProtegerDesprotegerRevision(dt, CDate(frmFechacierre.cbxFechaCierre.Value))
                    ExpertisApp.ExecuteTask(Of ProcesosEvaluacionRiesgos.dataProtegerDesprotegerRevision)(AddressOf ProcesosEvaluacionRiesgos.ProtegerDesprotegerRevision, data)
                    ExpertisApp.GenerateMessage("Los registros se han actualizado correctamente.")
                End If
            Else
                ExpertisApp.GenerateMessage("Operación de cierre cancelada.")
            End If
            ' The dialog is created for each call, so it is disposed here on every path after its
            ' date has been read.
            frmFechacierre.Dispose()

            ' 3) Desmarcar los registros chequeados
            Me.Grid.UnCheckAllRecords()

            ' 4) Actualizar el grid, recargar los datos
            Me.Execute()

        Else
            ExpertisApp.GenerateMessage("No ha seleccionado ninguna evaluación.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub AccionDesprotegerRevision()
        Dim dt As DataTable = Me.Grid.CheckedRecords

        If Not (dt Is Nothing OrElse dt.Rows.Count <= 0) Then

            ' This is built with the checked rows only and no closing date; this constructor call
            ' is the only difference from the protect action.
            Dim data As New ProcesosEvaluacionRiesgos.dataProtegerDesprotegerRevision(dt)

            ExpertisApp.ExecuteTask(Of ProcesosEvaluacionRiesgos.dataProtegerDesprotegerRevision)(AddressOf ProcesosEvaluacionRiesgos.ProtegerDesprotegerRevision, data)
            ExpertisApp.GenerateMessage("Los registros se han actualizado correctamente.")

            ' Desmarcar los registros chequeados
            Me.Grid.UnCheckAllRecords()

            ' Actualizar la pantalla
            Me.Execute()

        Else
            ExpertisApp.GenerateMessage("No ha seleccionado ninguna evaluación.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Opens the evaluation form filtered by the company, section and trade of the grid's current
    ''' row, not the checked rows.
    ''' </summary>
    Private Sub AccionAbrirEvaluaciones()
        Dim objFilter As New Filter
        objFilter.Add("IdEmpresa", Grid.Value("IdEmpresa"))
        objFilter.Add("IdSeccion", Grid.Value("IdSeccion"))
        objFilter.Add("IdOficio", Grid.Value("IdOficio"))

        ExpertisApp.OpenForm("RHEVALUACIONRIESGOOFICIO", objFilter)
    End Sub

    ''' <summary>
    ''' FechaRevision gets two conditions, so Desde and Hasta form an inclusive range. For example,
    ''' 01/01 to 31/01 includes reviews dated on both of those days.
    ''' </summary>
    Private Sub CIConsultaEvaluaciones_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IdEmpresa", FilterOperator.Equal, advIdEmpresa.Value)
        e.Filter.Add("IdSeccion", FilterOperator.Equal, advIdSeccion.Value)
        e.Filter.Add("IdOficio", FilterOperator.Equal, advIdOficio.Value)

        e.Filter.Add("FechaRevision", FilterOperator.GreaterThanOrEqual, cbxFechaRevisionDesde.Value)
        e.Filter.Add("FechaRevision", FilterOperator.LessThanOrEqual, cbxFechaRevisionHasta.Value)
        ' The IsNumeric check guards the comparison when the combo has been emptied to DBNull by
        ' the Validating handler.
        If IsNumeric(cboEstado.Value) AndAlso (cboEstado.Value <> enumModificableCI.NoModificable) Then
            e.Filter.Add("Estado", FilterOperator.Equal, cboEstado.Value)
        End If
    End Sub

    ''' <summary>
    ''' The base clear runs first, then the date boxes are emptied and the state combo goes back to
    ''' its "any state" default.
    ''' </summary>
    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        Me.cbxFechaRevisionDesde.TextBox.Clear()
        Me.cbxFechaRevisionHasta.TextBox.Clear()
        Me.cboEstado.Value = enumModificableCI.NoModificable
    End Sub

#End Region

#Region "Control de selección de datos"
    Private Sub advIdEmpresa_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advIdEmpresa.SetPredefinedFilter
        e.Filter.Add(New BooleanFilterItem("Prevencion", True))
    End Sub

    Private Sub advIdSeccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advIdSeccion.SetPredefinedFilter
        ' Section lookups show only sections of the chosen company that are flagged for
        ' prevention.
        e.Filter.Add(New StringFilterItem("IdEmpresa", advIdEmpresa.Value))
        e.Filter.Add(New BooleanFilterItem("Prevencion", True))
    End Sub

    Private Sub advIdOficio_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advIdOficio.SetPredefinedFilter
        ' Trade lookups depend on both the company and the section chosen above.
        e.Filter.Add(New StringFilterItem("IdEmpresa", advIdEmpresa.Value))
        e.Filter.Add(New StringFilterItem("IdSeccion", advIdSeccion.Value))
    End Sub

    ' No permitir modificar el estado de las revisiones desde consultas
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        If e.Column.Key = "Estado" Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Text typed into the combo that does not match a list entry leaves a non-numeric Value.
    ''' Cancelling keeps the focus in the combo, and the combo is then cleared.
    ''' </summary>
    Private Sub cboEstado_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboEstado.Validating
        If Length(cboEstado.Text) > 0 AndAlso Not IsNumeric(cboEstado.Value) Then
            e.Cancel = True
            cboEstado.Value = DBNull.Value
            cboEstado.Text = String.Empty
        End If
    End Sub
#End Region

End Class
