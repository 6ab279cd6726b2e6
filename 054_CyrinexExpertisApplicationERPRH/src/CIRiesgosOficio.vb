' A query form lists risk-evaluation detail rows in Grid, filtered by company, section, trade,
' action, responsible, state and planned or real date ranges. Two toolbar actions close or reopen
' the checked rows. Each collects their IDEvaluacionDetalle values into a
' dataAbrirCerrarEvaluaciones object, runs AbrirCerrarEvaluaciones through
' ExpertisApp.ExecuteTask, then unchecks the grid and re-runs the query. The lookup filters are
' chained: the section lookup needs a company, and the trade lookup needs a company or a section.
Option Compare Text
Option Explicit On 

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.RH.ProcesosEvaluacionRiesgos
Public Class CIRiesgosOficio

    Private Sub CIRiesgosOficio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The load work only runs at run time, so the designer never binds enum data or registers
        ' toolbar actions.
        If Me.DesignMode Then Exit Sub

        ' The estado combo needs its enum data source before InitFilterCriteria assigns its
        ' default value.
        LoadEnums()
        LoadToolBarActions()
        InitFilterCriteria()
    End Sub

    Private Sub LoadEnums()
        Me.cbxEstado.DataSource = New EnumData("enumEstadoEvaluacionRiesgo")
    End Sub

    Private Sub InitFilterCriteria()
        ' The value 2 is the initial state filter, and it is restored whenever the filter is
        ' cleared.
        Me.cbxEstado.Value = 2
    End Sub

    Private Sub LoadToolBarActions()
        ' Both actions share one icon and differ only in the handler they call.
        Me.FormActions.Add("Cerrar Acciones", New ActionProcedure(AddressOf AccionCerrarAcciones), ExpertisApp.GetIcon("id_card_add.ico", Nothing))
        Me.FormActions.Add("Abrir Acciones", New ActionProcedure(AddressOf AccionAbrirAcciones), ExpertisApp.GetIcon("id_card_add.ico", Nothing))
    End Sub

    Private Sub AccionCerrarAcciones()
        Try
            Dim dt As DataTable = Me.Grid.CheckedRecords

            ' A null table and an empty one are treated alike, so nothing runs unless at least one
            ' row is checked.
            If dt Is Nothing OrElse dt.Rows.Count <= 0 Then
                ExpertisApp.GenerateMessage("No se ha seleccionado ninguna acción.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else

                ' The Using block disposes the date dialog on every path, including cancel and
                ' exceptions.
                Using frmCierreEvals As New frmCierreEvaluaciones
                frmCierreEvals.ShowDialog()

                If frmCierreEvals.DialogResult = DialogResult.OK Then

                    Dim FechaCierre As Date = frmCierreEvals.FechaCierre

                    ' The '|' in the text is a placeholder that GenerateMessage fills with the
                    ' extra argument, here the chosen close date.
                    Dim msg As String = "Se cerrarán las acciones seleccionadas con la fecha introducida '|'. ¿Desea continuar?"
                    If ExpertisApp.GenerateMessage(msg _
                                    , MessageBoxButtons.YesNo, MessageBoxIcon.Question, FechaCierre.ToShortDateString) = Windows.Forms.DialogResult.Yes Then

                        Dim vacio() As String = {}
                        Dim aIdEvaluacionDetalle() As String = vacio
                        Dim posEvalDet As Integer = 0

                        Dim rw As DataRow
                        For Each rw In dt.Rows
                            ' The array grows by one slot per checked row. For example, three rows
                            ' fill indexes 0 to 2 and give a length of 3.
                            ReDim Preserve aIdEvaluacionDetalle(posEvalDet)
                            aIdEvaluacionDetalle(posEvalDet) = CStr(rw("IDEvaluacionDetalle"))
                            posEvalDet += 1
                        Next

                        ' Closing passes the dialog's date to the data object, while reopening
                        ' builds it from the IDs alone. That date argument is the only difference
                        ' between the two actions' task calls.
                        Dim data As New dataAbrirCerrarEvaluaciones(aIdEvaluacionDetalle, FechaCierre)

                        ExpertisApp.ExecuteTask(Of dataAbrirCerrarEvaluaciones)(AddressOf AbrirCerrarEvaluaciones, data)

                        ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        ' Unchecking and re-executing refreshes the grid so the changed rows show
                        ' their new state.
                        Me.Grid.UnCheckAllRecords()
                        Me.Execute()
                    Else
                        ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                Else
                    ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                End Using

            End If
        Catch ex As Exception
            ' Any failure, including one thrown by the task, is shown as a message. The grid is
            ' then unchecked and requeried just as after success.
            ExpertisApp.GenerateMessage(ex.Message)
            Me.Grid.UnCheckAllRecords()
            Me.Execute()
        End Try
    End Sub

    Private Sub AccionAbrirAcciones()
        Try
            Dim dt As DataTable = Me.Grid.CheckedRecords

            If dt Is Nothing OrElse dt.Rows.Count <= 0 Then
                ExpertisApp.GenerateMessage("No se ha seleccionado ninguna acción.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else

                ' Reopening asks for no date, only a yes/no confirmation, before building the same
                ' ID array as closing.
                If ExpertisApp.GenerateMessage("Se abrirán las acciones seleccionadas. ¿Desea continuar?" _
                         , MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    Dim vacio() As String = {}
                    Dim aIdEvaluacionDetalle() As String = vacio
                    Dim posEvalDet As Integer = 0

                    Dim rw As DataRow
                    For Each rw In dt.Rows
                        ReDim Preserve aIdEvaluacionDetalle(posEvalDet)
                        aIdEvaluacionDetalle(posEvalDet) = CStr(rw("IDEvaluacionDetalle"))
                        posEvalDet += 1
                    Next

                    Dim data As New dataAbrirCerrarEvaluaciones(aIdEvaluacionDetalle)

                    ExpertisApp.ExecuteTask(Of dataAbrirCerrarEvaluaciones)(AddressOf AbrirCerrarEvaluaciones, data)

                    ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Me.Grid.UnCheckAllRecords()
                    Me.Execute()
                Else
                    ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If
        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message)
            Me.Grid.UnCheckAllRecords()
            Me.Execute()
        End Try
    End Sub


    Private Sub CIRiesgosOficio_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Each lookup's text is added as an equality filter on the column named beside it.
        e.Filter.Add("IdEmpresa", FilterOperator.Equal, AdvIDEmpresa.Text, FilterType.String)
        e.Filter.Add("IDSeccion", FilterOperator.Equal, AdvIDSeccion.Text, FilterType.String)
        e.Filter.Add("IDOficio", FilterOperator.Equal, AdvIDOficio.Text, FilterType.String)
        e.Filter.Add("IDAccion", FilterOperator.Equal, AdvIDAccion.Text, FilterType.String)
        e.Filter.Add("IDResponsable", FilterOperator.Equal, AdvIDResponsable.Text, FilterType.String)
        ' The state filter is applied only when the combo holds a number, and it is compared with
        ' enumBoolean values.
        If IsNumeric(cbxEstado.Value) Then
            If cbxEstado.Value = enumBoolean.No Then
                ' A state of No keeps only rows whose FechaReal is null.
                e.Filter.Add(New IsNullFilterItem("FechaReal"))
            End If
            If cbxEstado.Value = enumBoolean.Si Then
                ' A state of Si keeps rows whose FechaReal is later than Date.MinValue, so any
                ' recorded real date passes.
                Dim fechaMinimaSql As Date = Date.MinValue
                e.Filter.Add("FechaReal", FilterOperator.GreaterThan, fechaMinimaSql, FilterType.Date)
            End If
        End If
        ' These date bounds are inclusive at both ends. They are taken from the date combos' text.
        e.Filter.Add("FechaPrevista", FilterOperator.GreaterThanOrEqual, Me.cbxFechaPrevistaD.Text, FilterType.Date)
        e.Filter.Add("FechaPrevista", FilterOperator.LessThanOrEqual, Me.cbxFechaPrevistaH.Text, FilterType.Date)
        e.Filter.Add("FechaReal", FilterOperator.GreaterThanOrEqual, Me.cbxFechaRealD.Text, FilterType.Date)
        e.Filter.Add("FechaReal", FilterOperator.LessThanOrEqual, Me.cbxFechaRealH.Text, FilterType.Date)

    End Sub

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        ' The base clearing runs first, then the state default is restored and the date boxes and
        ' trade description are emptied.
        InitFilterCriteria()
        Me.cbxFechaPrevistaD.TextBox.Clear()
        Me.cbxFechaPrevistaH.TextBox.Clear()
        Me.cbxFechaRealD.TextBox.Clear()
        Me.cbxFechaRealH.TextBox.Clear()
        Me.ullOficio.Text = String.Empty
    End Sub

    Private Sub advIdEmpresa_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDEmpresa.SetPredefinedFilter
        ' The company lookup only offers companies whose Prevencion flag is true.
        e.Filter.Add(New BooleanFilterItem("Prevencion", True))
    End Sub

    Private Sub AdvIDSeccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDSeccion.SetPredefinedFilter
        ' Without a company, the section lookup adds NoRowsFilterItem. Once a company is chosen,
        ' it offers only that company's sections flagged Prevencion.
        If Length(Me.AdvIDEmpresa.Text) > 0 Then
            e.Filter.Add(New BooleanFilterItem("Prevencion", True))
            e.Filter.Add(New StringFilterItem("IDEmpresa", Me.AdvIDEmpresa.Text))
        Else
            e.Filter.Add(New NoRowsFilterItem)
        End If

    End Sub

    Private Sub AdvIDOficio_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDOficio.SetPredefinedFilter
        If Length(Me.AdvIDEmpresa.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDEmpresa", Me.AdvIDEmpresa.Text))
        End If
        If Length(Me.AdvIDSeccion.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDSeccion", Me.AdvIDSeccion.Text))
        End If
        ' If neither a company nor a section is chosen, no filter has been added yet, so
        ' NoRowsFilterItem is added and the trade lookup lists nothing.
        If e.Filter.Count = 0 Then e.Filter.Add(New NoRowsFilterItem)
    End Sub

    Private Sub AdvIDOficio_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDOficio.SelectionChanged
        If Not e.Selected Is Nothing Then
            ' Only the first selected row is read. Appending String.Empty lets CStr handle a null
            ' DescOficio as an empty string.
            ullOficio.Text = CStr(e.Selected.Rows(0).Item("DescOficio") & String.Empty)
        End If
    End Sub

    Private Sub cbxEstado_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxEstado.Validating
        ' If the typed text does not match an enum entry, the value stays non-numeric. Focus is
        ' then kept on the combo and both its value and text are cleared, while an empty text
        ' passes validation.
        If Length(Me.cbxEstado.Text) > 0 AndAlso Not IsNumeric(Me.cbxEstado.Value) Then
            e.Cancel = True
            Me.cbxEstado.Value = DBNull.Value
            Me.cbxEstado.Text = String.Empty
        End If
    End Sub
End Class
