''' <summary>
''' The seals (precintas) given back to the Consejo (tbBdgDevolucionPrecinta: IDDevolucionPrecinta, Fecha,
''' IDArticulo, IDAlmacen, Lote, Ubicacion, SeriePrecinta, NDesde, NHasta, Cantidad): the returns that 005's
''' BdgCIDevolucionesPrecintas lists and undoes.
''' </summary>
Public Class BdgDevolucionesPrecinta
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgDevolucionPrecinta"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>The returns to undo and the date their seals come back into stock.</summary>
    <Serializable()> Public Structure stDeshacerDevoluciones
        Public IDDevoluciones() As Guid
        Public Fecha As Date

        Public Sub New(ByVal IDDevoluciones() As Guid, ByVal Fecha As Date)
            Me.IDDevoluciones = IDDevoluciones
            Me.Fecha = Fecha
        End Sub
    End Structure

    ''' <summary>
    ''' Undoes each return in its own transaction: its seals come back into the warehouse on the date given
    ''' (ProcesoStocks.Entrada of its quantity in its lot and location), the lot's seal range again covers
    ''' the returned numbers, and the return is deleted. A return that fails (gone, or its entry in error)
    ''' stays as it was and its result tells why. Returns a result per return.
    ''' </summary>
    <Task()> Public Shared Function DeshacerDevoluciones(ByVal data As stDeshacerDevoluciones, ByVal services As ServiceProvider) As StockUpdateData()
        Dim result As New List(Of StockUpdateData)
        For Each id As Guid In data.IDDevoluciones
            Dim bo As New BdgDevolucionesPrecinta
            Dim dt As DataTable = bo.SelOnPrimaryKey(id)
            Try
                AdminData.BeginTx()
                If dt.Rows.Count = 0 Then ApplicationService.GenerateError("La devolución de precintas | no existe.", id.ToString)
                Dim dr As DataRow = dt.Rows(0)
                Dim s As New StockData(dr("IDArticulo") & String.Empty, dr("IDAlmacen") & String.Empty, Nz(dr("Cantidad"), 0), 0, 0, data.Fecha, enumTipoMovimiento.tmEntAjuste, "Devolución precintas")
                s.Lote = dr("Lote") & String.Empty
                s.Ubicacion = dr("Ubicacion") & String.Empty
                s.PrecintaNSerie = dr("SeriePrecinta") & String.Empty
                s.PrecintaUtilizadaDesde = Nz(dr("NDesde"), 0)
                s.PrecintaUtilizadaHasta = Nz(dr("NHasta"), 0)
                Dim numero As Integer = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf ProcesoStocks.NuevoNumeroMovimiento, Nothing, services)
                Dim r As StockUpdateData = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf ProcesoStocks.Entrada, New DataNumeroMovimientoSinc(numero, s, False), services)
                If r.Estado = EstadoStock.Erroneo Then ApplicationService.GenerateError(r.Detalle)
                If Length(s.Lote) > 0 Then RecuperarRango(s)
                bo.Delete(dt)
                AdminData.CommitTx(True)
                result.Add(r)
            Catch ex As Exception
                AdminData.RollBackTx(True)
                Dim r As New StockUpdateData
                If dt.Rows.Count > 0 Then
                    r.IDArticulo = dt.Rows(0)("IDArticulo") & String.Empty
                    r.IDAlmacen = dt.Rows(0)("IDAlmacen") & String.Empty
                    r.Cantidad = Nz(dt.Rows(0)("Cantidad"), 0)
                End If
                r.Estado = EstadoStock.Erroneo
                r.Detalle = ex.Message
                result.Add(r)
            End Try
        Next
        Return result.ToArray()
    End Function

    ''' <summary>The seal range of the lot the seals came back to widens to hold the returned numbers.</summary>
    Private Shared Sub RecuperarRango(ByVal s As StockData)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", s.Articulo))
        f.Add(New StringFilterItem("IDAlmacen", s.Almacen))
        f.Add(New StringFilterItem("Lote", s.Lote))
        f.Add(New StringFilterItem("Ubicacion", s.Ubicacion))
        Dim dtLote As DataTable = New ArticuloAlmacenLote().Filter(f)
        If dtLote.Rows.Count = 0 Then Exit Sub
        Dim drLote As DataRow = dtLote.Rows(0)
        If Length(drLote("SeriePrecinta")) = 0 Then drLote("SeriePrecinta") = s.PrecintaNSerie
        If Length(drLote("NPrecintaDesde")) = 0 OrElse drLote("NPrecintaDesde") > s.PrecintaUtilizadaDesde Then drLote("NPrecintaDesde") = s.PrecintaUtilizadaDesde
        If Length(drLote("NPrecintaHasta")) = 0 OrElse drLote("NPrecintaHasta") < s.PrecintaUtilizadaHasta Then drLote("NPrecintaHasta") = s.PrecintaUtilizadaHasta
        BusinessHelper.UpdateTable(dtLote)
    End Sub

End Class
