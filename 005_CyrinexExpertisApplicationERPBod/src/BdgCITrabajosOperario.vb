' Lists works in a grid, filtered by ranges and choices taken from the search controls, and lets
' the user mark checked works as finished or open the related work forms. Load fills the enum
' combos, sets the default exclusion and Inversion values, and registers the row and toolbar
' actions. QueryExecuting turns the control values into the query filter. FilterClearing and
' FilterCleared reset the date boxes and the exclusion default around a filter reset.
' TerminarTrabajo and the report handler both work on the grid's checked rows.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.GlobalActions

Public Class BdgCITrabajosOperario

    Inherits CIMnto

    ''' <summary>
    ''' Enums are loaded before the actions, so the first query already sees cbxEstadoDis at 3 and
    ''' cmbInversion at All.
    ''' </summary>
    Private Sub CITrabajosOperario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadGridActions()
        LoadToolbarActions()
    End Sub

    Private Sub LoadEnums()
        Me.cmbInversion.DataSource = New EnumData("enumBoolean")
        ' All is the value QueryExecuting treats as no Inversion filter at all.
        Me.cmbInversion.Value = enumBoolean.All

        Me.cbxEstado.DataSource = New EnumData("enumotEstado")
        Me.cbxEstadoDis.DataSource = New EnumData("enumotEstado")
        ' This default value is excluded from results through the Different filter on Estado.
        ' FilterCleared restores the same value.
        Me.cbxEstadoDis.Value = 3
        ' The grid's Estado column shows names from the same enum the combos use, so codes and
        ' labels match.
        EnumData.PopulateValueList("enumotEstado", Grid.Columns("Estado"))
    End Sub

    Private Sub LoadGridActions()
        ' Both actions filter the opened form by the current row's IDObra, not by the checked
        ' rows.
        Grid.Actions.Add("Abrir Obra", New ActionProcedure(AddressOf AccionAbrirObra))
        Grid.Actions.Add("Abrir Obra Finca", New ActionProcedure(AddressOf AccionAbrirObraFinca))
    End Sub

    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Terminar Trabajos", New ActionProcedure(AddressOf TerminarTrabajo))
    End Sub

    Private Sub AccionAbrirObra()
        ' Any open instance is closed first, so the form always reopens with the current row's
        ' filter.
        If (ExpertisApp.IsFormOpen("MGEO")) Then
            ExpertisApp.CloseForm("MGEO")
        End If
        ExpertisApp.OpenForm("MGEO", , New Filter(New FilterItem("IDObra", FilterOperator.Equal, Me.Grid.GetValue("IDObra"))), Nothing)
    End Sub
    Private Sub AccionAbrirOperario()
        If (ExpertisApp.IsFormOpen("MNTOOPER")) Then
            ExpertisApp.CloseForm("MNTOOPER")
        End If
        ExpertisApp.OpenForm("MNTOOPER", , New Filter(New FilterItem("IDOperario", FilterOperator.Equal, Me.Grid.GetValue("IDOperario"))), Nothing)
    End Sub
    Private Sub AccionAbrirObraFinca()
        If (ExpertisApp.IsFormOpen("OBRAFINCA")) Then
            ExpertisApp.CloseForm("OBRAFINCA")
        End If
        ExpertisApp.OpenForm("OBRAFINCA", , New Filter(New FilterItem("IDObra", FilterOperator.Equal, Me.Grid.GetValue("IDObra"))), Nothing)
    End Sub

    ''' <summary>
    ''' The whole checked table goes to ObraTrabajo.CambiarEstadoTrabajo in one task, with Terminado
    ''' as the target state.
    ''' </summary>
    Private Sub TerminarTrabajo()
        If Me.Grid.CheckedRecordsCount > 0 Then
            Dim dtSel As DataTable = Me.CheckedRecords
            ' A null or empty checked table ends the method with no task and no message.
            If Not dtSel Is Nothing AndAlso dtSel.Rows.Count > 0 Then
                Dim dataCambios As New ObraTrabajo.dataCambiarEstadoTrabajo(dtSel, enumotEstado.Terminado)
                ExpertisApp.ExecuteTask(Of ObraTrabajo.dataCambiarEstadoTrabajo)(AddressOf ObraTrabajo.CambiarEstadoTrabajo, dataCambios)
                ExpertisApp.GenerateMessage("Proceso finalizado.")
                ' Unchecking comes before Execute re-runs the query, so the refreshed grid shows
                ' the new states with nothing left checked.
                Grid.UnCheckAllRecords()
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
        End If

    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        ' HitTest tells whether the click landed on a cell, a header or some other grid area.
        Dim nArea As Janus.Windows.GridEX.GridArea = Grid.HitTest
        Dim column As Janus.Windows.GridEX.GridEXColumn

        If (nArea = Janus.Windows.GridEX.GridArea.Cell) Then
            column = Grid.ColumnFromPoint()
            If Not IsNothing(column) Then
                Select Case column.Key
                    ' Only a click in a grid cell is handled. The text shown is the
                    ' current row's Texto, and a null value shows as empty text.
                    Case "BtnParte"
                        Dim fTexto As New FormularioTexto
                        fTexto.Texto = Grid.GetValue("Texto") & String.Empty
                        fTexto.SoloLectura = True
                        fTexto.ShowDialog()
                        fTexto.Dispose()
                    Case Else
                End Select
            End If
        End If
    End Sub

    Private Sub Grid_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "Estado"
                ' Estado can't be edited in the grid. TerminarTrabajo is the only state change
                ' this form makes.
                e.Cancel = True
        End Select
    End Sub

    ''' <summary>
    ''' Each range adds both bounds on one field. For example, works 10 to 20 become IdObra &gt;= 10
    ''' and IdObra &lt;= 20.
    ''' </summary>
    Private Sub BdgCITrabajosOperario_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IdObra", FilterOperator.GreaterThanOrEqual, Me.advNObraD.Value)
        e.Filter.Add("IdObra", FilterOperator.LessThanOrEqual, Me.advNObraH.Value)
        e.Filter.Add("IdTrabajo", FilterOperator.GreaterThanOrEqual, Me.advTrabajoDesde.Value)
        e.Filter.Add("IdTrabajo", FilterOperator.LessThanOrEqual, Me.AdvTrabajoHasta.Value)
        ' The type filters use the controls' Text as a string rather than their Value.
        e.Filter.Add("IdTipoObra", FilterOperator.Equal, Me.AdvTipoObra.Text, FilterType.String)
        e.Filter.Add("IdTipoTrabajo", FilterOperator.Equal, Me.AdvTipoTrabajo.Text, FilterType.String)
        ' Both Estado filters apply together. With cbxEstado at 2 and cbxEstadoDis at 3, only rows
        ' with Estado 2 pass.
        e.Filter.Add("Estado", FilterOperator.Equal, Me.cbxEstado.Value)
        e.Filter.Add("Estado", FilterOperator.Different, Me.cbxEstadoDis.Value)
        e.Filter.Add("FechaInicio", FilterOperator.GreaterThanOrEqual, Me.clbFechaInicioD.Value, FilterType.DateTime)
        e.Filter.Add("FechaInicio", FilterOperator.LessThanOrEqual, Me.clbFechaInicioH.Value, FilterType.DateTime)
        e.Filter.Add("FechaFin", FilterOperator.GreaterThanOrEqual, Me.clbFechaFinD.Value, FilterType.DateTime)
        e.Filter.Add("FechaFin", FilterOperator.LessThanOrEqual, Me.clbFechaFinH.Value, FilterType.DateTime)
        ' This is a three-way choice. All adds nothing, and True or False adds a boolean item that
        ' is True only when the combo holds enumBoolean.True.
        If cmbInversion.Value <> enumBoolean.All Then
            e.Filter.Add(New BooleanFilterItem("Inversion", cmbInversion.Value = enumBoolean.True))
        End If
    End Sub

    Private Sub BdgCITrabajosOperario_FilterCleared(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        ' Clearing the filter would otherwise drop the exclusion default, so it is set back to 3
        ' after every clear.
        Me.cbxEstadoDis.Value = 3
    End Sub

    Private Sub BdgCITrabajosOperario_FilterClearing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        ' The date boxes' text is emptied before the clear runs, so stale typed dates don't
        ' survive it.
        Me.clbFechaFinD.TextBox.Text = String.Empty
        Me.clbFechaInicioD.TextBox.Text = String.Empty
        Me.clbFechaFinH.TextBox.Text = String.Empty
        Me.clbFechaInicioH.TextBox.Text = String.Empty
    End Sub

    Private Sub advTrabajoDesde_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advTrabajoDesde.SetPredefinedFilter
        ' When the from-work box holds a value, the work lookup only offers works of that IDObra.
        If [Global].Length(Me.advNObraD.Value) > 0 Then
            e.Filter.Add("IDObra", FilterOperator.Equal, Me.advNObraD.Value)
        End If

    End Sub

    Private Sub advTrabajoHasta_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvTrabajoHasta.SetPredefinedFilter
        ' The to-work lookup is limited in the same way, by the to-work box advNObraH.
        If [Global].Length(Me.advNObraH.Value) > 0 Then
            e.Filter.Add("IDObra", FilterOperator.Equal, Me.advNObraH.Value)
        End If
    End Sub

    Private Sub BdgCITrabajosOperario_SetReportDataSource(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs) Handles Me.SetReportDataSource
        Select Case e.Alias
            ' These two report aliases print only the checked rows. Other aliases keep whatever
            ' source the form gives them.
            Case "TRABFINCA", "BMMFINCASPARTE"
                e.DataSource = Me.Grid.CheckedRecords
        End Select
    End Sub


End Class
