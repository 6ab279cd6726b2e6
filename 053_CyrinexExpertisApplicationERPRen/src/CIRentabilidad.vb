' Reports profitability grouped by a chosen criterion over a date range, with optional per-client
' or per-article detail rows. Load binds the two combos to enum views and sets default dates.
' QueryExecuting checks that a criterion is chosen, adds the date bounds and stores the filter.
' QueryExecuted passes that filter and the combo values to the profitability task, fills the grid,
' totals its columns and sets the flags that GetChildList reads when it loads detail rows. Option
' Compare Text makes string comparisons here, such as the child table key checks,
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Rentabilidad

Public Class CIRentabilidad

    ''' <summary>
    ''' Captured in QueryExecuting and read by QueryExecuted, so the two events must run in that
    ''' order for each query.
    ''' </summary>
    Private mFilter As Filter
    ''' <summary>
    ''' Reset in QueryExecuting and set in QueryExecuted; GetChildList returns client detail only
    ''' while this is True.
    ''' </summary>
    Private mMostrarDetalleCliente As Boolean
    Private mMostrarDetalleArticulo As Boolean

#Region " Gestión de Eventos "

    Private Sub CIRentabilidad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Exit Sub
        ' The combos are bound here, before InitFilterCriteria sets the default criterion value.
        LoadEnums()
        InitFilterCriteria()
    End Sub

    Public Sub LoadEnums()
        Me.cboRentabilidadPor.DataSource = EnumData.EnumView("RentabilidadPor")
        Me.cboClasificacion.DataSource = EnumData.EnumView("RentabilidadClasif")
    End Sub

    Private Sub InitFilterCriteria()

        Me.cboRentabilidadPor.Value = 0
        Me.cbxFechaD.Value = DBNull.Value
        Me.cbxFechaH.Value = DBNull.Value

        Dim objDataPeriodoFechas As DataPeriodoFechas = General.GetPeriodoFechasFiltroPredeterminado(Nothing)
        If Not objDataPeriodoFechas Is Nothing Then
            ' An unset Date equals Nothing, so a bound without a value leaves its box at DBNull,
            ' which means empty.
            If objDataPeriodoFechas.FechaDesde <> Nothing Then
                Me.cbxFechaD.Value = objDataPeriodoFechas.FechaDesde
            End If
            If objDataPeriodoFechas.FechaHasta <> Nothing Then
                Me.cbxFechaH.Value = objDataPeriodoFechas.FechaHasta
            End If
        End If

    End Sub

    Private Sub CIRentabilidad_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        ' An empty criterion has length 0, so the query is cancelled after the message.
        If Length(Me.cboRentabilidadPor.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar un Criterio de Rentabilidad a consultar", MessageBoxButtons.OK, MessageBoxIcon.Information)

            e.Cancel = True
            Exit Sub
        End If

        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.cbxFechaD.Value, FilterType.String)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.cbxFechaH.Value, FilterType.String)

        ' The stored filter includes the two date bounds just added and is handed to the
        ' profitability task in QueryExecuted.
        Me.mFilter = e.Filter.InnerFilter
        ' Assigning Nothing to a Boolean gives False, so detail stays off until QueryExecuted
        ' decides otherwise.
        Me.mMostrarDetalleCliente = Nothing
        Me.mMostrarDetalleArticulo = Nothing

    End Sub

    Private Sub CIRentabilidad_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted

        Dim objData As New PartidaImputacion.DataGetRentabilidad(CType(Me.cboRentabilidadPor.Value, Business.BusinessEnum.RentabilidadPor), Me.mFilter)

        ' A classification is sent only when one is chosen; otherwise the request keeps its own
        ' default.
        If Length(Me.cboClasificacion.Value) > 0 Then
            objData.ClasificacionRentabilidad = CType(Me.cboClasificacion.Value, RentabilidadClasif)
        End If

        Me.Grid.DataSource = ExpertisApp.ExecuteTask(Of PartidaImputacion.DataGetRentabilidad, DataTable)(AddressOf PartidaImputacion.GetRentabilidad, objData)
        ' Totals are read from the grid, so they must follow the DataSource assignment.
        CalcularTotales()

        ' Nz maps an empty combo to -1. Client detail is enabled only for PorCliente with no
        ' classification or Empresa; for example, PorCliente with GestorComercial leaves the flag
        ' False and child rows empty.
        If Nz(Me.cboRentabilidadPor.Value, -1) = RentabilidadPor.PorCliente AndAlso _
           (Nz(Me.cboClasificacion.Value, -1) = -1 OrElse Me.cboClasificacion.Value = RentabilidadClasif.Empresa) Then
            Me.mMostrarDetalleCliente = True
        End If

        If Nz(Me.cboRentabilidadPor.Value, -1) = RentabilidadPor.PorArticulo AndAlso _
           (Nz(Me.cboClasificacion.Value, -1) = -1 OrElse Me.cboClasificacion.Value = RentabilidadClasif.Fabricante) Then
            Me.mMostrarDetalleArticulo = True
        End If

    End Sub

    Private Sub CalcularTotales()
        Me.nbxTotalIngreso.Value = DirectCast(Me.Grid, Janus.Windows.GridEX.GridEX).GetTotal(Me.Grid.Columns("Ingreso"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.nbxTotalGasto.Value = DirectCast(Me.Grid, Janus.Windows.GridEX.GridEX).GetTotal(Me.Grid.Columns("Gasto"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.nbxTotalIngresoMinGasto.Value = DirectCast(Me.Grid, Janus.Windows.GridEX.GridEX).GetTotal(Me.Grid.Columns("IngresoMinGasto"), Janus.Windows.GridEX.AggregateFunction.Sum)

        ' This is the mean of the per-row Rentabilidad values, not a ratio of the summed totals
        ' above.
        Me.nbxRentabilidadMedia.Value = DirectCast(Me.Grid, Janus.Windows.GridEX.GridEX).GetTotal(Me.Grid.Columns("Rentabilidad"), Janus.Windows.GridEX.AggregateFunction.Average)
    End Sub

    Private Sub CIRentabilidadImputacion_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        Me.InitFilterCriteria()
    End Sub

    Private Sub cboRentabilidadPor_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRentabilidadPor.ValueChanged
        ' The valid classifications depend on the criterion, so a change clears any earlier
        ' choice.
        Me.cboClasificacion.Value = DBNull.Value
    End Sub

    ''' <summary>
    ''' Each time the combo gains focus, its DataView row filter is rebuilt to show only the
    ''' classifications that fit the current criterion.
    ''' </summary>
    Private Sub cboClasificacion_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboClasificacion.Enter

        Dim objFilter As New Filter

        ' This starting item is kept when no criterion is chosen or the criterion matches neither
        ' case below.
        objFilter.Add(New NoRowsFilterItem)
        ' Limits the shared enum view to rows of the RentabilidadClasif enum.
        Dim strFilterView As String = "Name = " & Quoted("RentabilidadClasif")

        If Length(Me.cboRentabilidadPor.Value) > 0 Then
            Select Case Me.cboRentabilidadPor.Value
                Case RentabilidadPor.PorCliente
                    ' Clear drops the starting item so that only the OR group of allowed values
                    ' remains.
                    objFilter.Clear()
                    Dim objFilterOR As New Filter(FilterUnionOperator.Or)
                    objFilterOR.Add(New NumberFilterItem("Value", RentabilidadClasif.Empresa))
                    objFilterOR.Add(New NumberFilterItem("Value", RentabilidadClasif.GestorComercial))
                    objFilterOR.Add(New NumberFilterItem("Value", RentabilidadClasif.RepresentanteLegal))
                    objFilterOR.Add(New NumberFilterItem("Value", RentabilidadClasif.RepresentanteEcr))

                    objFilter.Add(objFilterOR)

                Case RentabilidadPor.PorArticulo
                    objFilter.Clear()
                    Dim objFilterOR As New Filter(FilterUnionOperator.Or)
                    objFilterOR.Add(New NumberFilterItem("Value", RentabilidadClasif.Fabricante))
                    objFilterOR.Add(New NumberFilterItem("Value", RentabilidadClasif.Familia))
                    objFilterOR.Add(New NumberFilterItem("Value", RentabilidadClasif.AgrupacionFamilias))

                    objFilter.Add(objFilterOR)
            End Select
        End If

        If objFilter.Count > 0 Then
            ' The composed item is ANDed with the enum-name condition; for PorArticulo the list
            ' shows only Fabricante, Familia and AgrupacionFamilias.
            DirectCast(Me.cboClasificacion.DataSource, DataView).RowFilter = strFilterView & " AND " & objFilter.Compose(New AdoFilterComposer)
        Else
            DirectCast(Me.cboClasificacion.DataSource, DataView).RowFilter = strFilterView
        End If

    End Sub

    ''' <summary>
    ''' Child rows are fetched when a parent row is expanded, one query per parent.
    ''' </summary>
    Private Sub Grid_GetChildList(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.GetChildListEventArgs) Handles Grid.GetChildList
        Dim strChildtable As String = e.ChildTable.Key
        If strChildtable = "ChidRentabilidadCliente" Then
            ' Detail needs both the flag set by the last query and a non-empty ID on the parent
            ' row; otherwise the child list is set to Nothing.
            If Me.mMostrarDetalleCliente AndAlso Length(e.ParentRow.Cells("ID").Value) > 0 Then
                Dim filtro As New Engine.Filter
                filtro.Add(New StringFilterItem("IDCliente", e.ParentRow.Cells("ID").Value))
                ' The current date boxes are read here, not the stored filter, so editing the
                ' dates after a query changes the detail shown.
                filtro.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.cbxFechaD.Value, FilterType.String)
                filtro.Add("Fecha", FilterOperator.LessThanOrEqual, Me.cbxFechaH.Value, FilterType.String)
                e.ChildList = New Engine.BE.DataEngine().Filter("vRentabilidadPorCliente", filtro, Nothing, Nothing, False, False)
            Else
                e.ChildList = Nothing
            End If

        ElseIf strChildtable = "ChidRentabilidadArticulo" Then

            ' Same pattern as the client branch, keyed on IDArticulo and the
            ' vRentabilidadPorArticulo view.
            If Me.mMostrarDetalleArticulo AndAlso Length(e.ParentRow.Cells("ID").Value) > 0 Then
                Dim filtro As New Engine.Filter
                filtro.Add(New StringFilterItem("IDArticulo", e.ParentRow.Cells("ID").Value))
                filtro.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.cbxFechaD.Value, FilterType.String)
                filtro.Add("Fecha", FilterOperator.LessThanOrEqual, Me.cbxFechaH.Value, FilterType.String)
                e.ChildList = New Engine.BE.DataEngine().Filter("vRentabilidadPorArticulo", filtro, Nothing, Nothing, False, False)
            Else
                e.ChildList = Nothing
            End If

        End If

    End Sub

#End Region

End Class
