' Lists stock transfer movements that match the screen's filter fields and recalculates the
' transfer prices for the articles the user checks. The query handler and the recalculation loop
' both fill the shared stTransferenciaInfo through CrearTransferenciaInfo before they call the
' RecuperarMovimientosTransferencia task. The toolbar action gathers the distinct article IDs from
' the checked rows and runs ProcesoRecalculoTransferencias inside a progress dialog. It then
' clears the checks and runs the query again. The currencies loaded on form load must be present
' before any recalculation, because the B price is derived from them.
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Business.Negocio.ProcesoStocks
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General


Public Class CIRecalcularTransferencia
    Inherits CIMnto

#Region " Variables"
    Private Const ACCION_RECALCULAR_TRANSFERENCIA As String = "Recalcular Transferencia"
    Private Const ACCION_VER_ARTICULO As String = "Ver Artículo"
    Private Const ACCION_VER_MOVIMIENTO As String = "Ver Movimiento"
    Private Const MNTO_ARTICULO As String = "MARTICULO"
    Private Const MOVIMIENTOS_MANUALES As String = "MSTOCK"

    ''' <summary>
    ''' Loaded once in LoadERPData. PrecioSalidaA is converted with mMonedaA.CambioB and rounded to
    ''' mMonedaB.NDecimalesPrecio to get the B price.
    ''' </summary>
    Private mMonedaA As MonedaInfo
    Private mMonedaB As MonedaInfo

    ''' <summary>
    ''' Replaced on every CrearTransferenciaInfo call, so the grid query and each recalculation pass
    ''' read whichever filter was built last.
    ''' </summary>
    Private stTransferenciaInfo As DataRecuperarMovimientosTransferencia
#End Region

#Region " Enumerados"
    Private Sub LoadEnums()
        EnumData.PopulateValueList("enumtaValoracion", Grid.Columns("CriterioValoracion"))
    End Sub
#End Region

#Region " Acciones "
    Private Sub LoadToolbarActions()
        Me.FormActions.Add(ACCION_RECALCULAR_TRANSFERENCIA, AddressOf Accion_RecalcularTransferencia)
    End Sub

    Private Sub LoadgridActions()
        Grid.Actions.Add(ACCION_VER_ARTICULO, New Engine.UI.ActionProcedure(AddressOf Accion_VerArticulo), ExpertisApp.GetIcon("xArticulos.ico"))
        Grid.Actions.Add(ACCION_VER_MOVIMIENTO, New Engine.UI.ActionProcedure(AddressOf Accion_VerMovimiento), ExpertisApp.GetIcon("xMovimStock.ico"))
    End Sub

    Private Sub Accion_VerArticulo()
        ' Acts only when the current row has an article. An already open article form is closed
        ' first so that it reopens filtered on this row.
        If Length(Grid.GetValue("IDArticulo")) > 0 Then
            If ExpertisApp.IsFormOpen(MNTO_ARTICULO) Then
                ExpertisApp.CloseForm(MNTO_ARTICULO)
            End If
            ExpertisApp.OpenForm(MNTO_ARTICULO, New StringFilterItem("IDArticulo", Grid.GetValue("IDArticulo")))
        End If
    End Sub

    Private Sub Accion_VerMovimiento()
        If Length(Grid.GetValue("IDMovimiento")) > 0 Then
            Dim op As New Hashtable
            op("IDMovimiento") = Grid.GetValue("IDMovimiento")
            ' Same close-and-reopen pattern as the article action, but the movement ID is passed
            ' in a hashtable instead of a filter item.
            If ExpertisApp.IsFormOpen(MOVIMIENTOS_MANUALES) Then
                ExpertisApp.CloseForm(MOVIMIENTOS_MANUALES)
            End If
            ExpertisApp.OpenForm(MOVIMIENTOS_MANUALES, , op)
        End If
    End Sub

    Private Sub Accion_RecalcularTransferencia()
        If Grid.CheckedRecordsCount > 0 Then
            Me.Cursor = Windows.Forms.Cursors.WaitCursor
            ' Distinct processes an article checked on several rows only once. For example,
            ' checked rows with articles X, X and Y give the list {X, Y}.
            Dim articulos As List(Of Object) = (From drv In Grid.CheckedRecords.AsEnumerable Select drv("IDArticulo")).Distinct.ToList
            Dim dlg As New FrmProgresoProceso
            ' The list is wrapped in an object array that matches the single parameter of
            ' PrcRecalcularTransferencia.
            dlg.Start(New PrcRecalcularTransferencia(AddressOf ProcesoRecalculoTransferencias), New Object() {articulos}, "El Proceso de recálculo de transferencias se está procesando.", "Proceso Recalculo Transferencias")
            ' Unchecks the rows and reruns the query so the grid shows the movements as they stand
            ' after recalculation.
            UnCheckAllRecords()
            ExecuteQuery.InvokeOnClick()
            Me.Cursor = Windows.Forms.Cursors.Default
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado registros para calcular.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    Private Delegate Sub PrcRecalcularTransferencia(ByVal data As List(Of Object))
    Private Sub ProcesoRecalculoTransferencias(ByVal articulos As List(Of Object))
        Dim strArticulo As String
        Dim dtMovimientos As DataTable
        Dim dtrec As DataRecalcularTransferencia
        For Each strArticulo In articulos
            ' Builds the filter for this article while keeping the date, type, family and
            ' warehouse values currently entered on the screen.
            CrearTransferenciaInfo(strArticulo)
            dtMovimientos = RecuperarMovimientoTransferencia(stTransferenciaInfo)
            ' Repeats while the query returns any row, and the list is re-read after every
            ' recalculation. The loop stops on Nothing or on zero rows.
            While Not dtMovimientos Is Nothing AndAlso dtMovimientos.Rows.Count > 0
                dtrec = New DataRecalcularTransferencia
                ' Each pass uses only the first returned row; the other rows are reached in later
                ' passes after the list is re-read.
                dtrec.IDLineaMovimientoEntrada = dtMovimientos.Rows(0)("IDLineaMovimientoEntrada")
                dtrec.PrecioSalidaA = dtMovimientos.Rows(0)("PrecioSalidaA")
                ' With PrecioSalidaA 10.5, CambioB 0.123 and 4 price decimals, PrecioSalidaB
                ' becomes xRound(1.2915, 4) = 1.2915.
                dtrec.PrecioSalidaB = xRound(dtrec.PrecioSalidaA * mMonedaA.CambioB, mMonedaB.NDecimalesPrecio)
                ExpertisApp.ExecuteTask(Of DataRecalcularTransferencia)(AddressOf RecalcularTransferencia, dtrec)
                dtMovimientos = RecuperarMovimientoTransferencia(stTransferenciaInfo)
            End While
        Next
    End Sub
    Private Function RecuperarMovimientoTransferencia(ByVal dataTrans As DataRecuperarMovimientosTransferencia) As DataTable
        Return ExpertisApp.ExecuteTask(Of DataRecuperarMovimientosTransferencia, DataTable)(AddressOf RecuperarMovimientosTransferencia, dataTrans)
    End Function
#End Region

#Region " Metodos Privados "
    Private Sub LoadERPData()
        mMonedaA = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Business.General.Moneda.MonedaA)
        mMonedaB = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Business.General.Moneda.MonedaB)
    End Sub

    ''' <summary>
    ''' A non-empty article argument takes precedence over advIDArticulo. The query passes none and
    ''' so falls back to the field, and if both are empty IDArticulo stays unset. Each remaining
    ''' filter is set only when its field has a value.
    ''' </summary>
    Private Sub CrearTransferenciaInfo(Optional ByVal articulo As String = "")
        stTransferenciaInfo = New DataRecuperarMovimientosTransferencia
        If Length(articulo) > 0 Then
            stTransferenciaInfo.IDArticulo = articulo
        ElseIf Length(Me.advIDArticulo.Value) > 0 Then
            stTransferenciaInfo.IDArticulo = Me.advIDArticulo.Value
        End If
        ' The "from" date field feeds FechaDocumento.
        If Length(Me.clbFechaDesde.Value) > 0 Then stTransferenciaInfo.FechaDocumento = Me.clbFechaDesde.Value
        If Length(Me.advIDTipo.Value) > 0 Then stTransferenciaInfo.IDTipo = Me.advIDTipo.Value
        If Length(Me.advIDFamilia.Value) > 0 Then stTransferenciaInfo.IDFamilia = Me.advIDFamilia.Value
        If Length(Me.advAlmacenEntrada.Value) > 0 Then stTransferenciaInfo.IDAlmacenEntrada = Me.advAlmacenEntrada.Value
        If Length(Me.advAlmacenSalida.Value) > 0 Then stTransferenciaInfo.IDAlmacenSalida = Me.advAlmacenSalida.Value

    End Sub
#End Region

#Region " Eventos "

    Private Sub CIRecalcularTransferencia_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            LoadEnums()
            LoadToolbarActions()
            LoadgridActions()
            ' Loads the currencies after the actions are registered; they are needed by every
            ' recalculation pass.
            LoadERPData()
        End If
    End Sub

    Private Sub CIRecalcularTransferencia_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        Dim dt As DataTable
        Call CrearTransferenciaInfo()
        dt = ExpertisApp.ExecuteTask(Of DataRecuperarMovimientosTransferencia, DataTable)(AddressOf RecuperarMovimientosTransferencia, stTransferenciaInfo)
        ' The added check column is what CheckedRecords reads later. A Nothing or empty result
        ' clears the grid instead.
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Grid.AddCheckColumnToDataSource(dt)
            Grid.DataSource = dt
        Else
            Grid.DataSource = Nothing
        End If

    End Sub

#End Region

    Private Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDFamilia.SetPredefinedFilter
        ' Limits the family lookup to the selected type when one is chosen. The predefined filter
        ' is forced in either case.
        If Length(advIDTipo.Value) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, advIDTipo.Value, FilterType.String)
        End If
        e.ForcePredefinedFilter = True
    End Sub
End Class
