''' <summary>
''' The stock movements the production adds to those of ProcesoStocks.Movimientos: an input of an
''' article into a warehouse (a work order's output), with its lot when it has one; a transfer made of
''' pairs of output and input under one movement number; the accounting of permanent inventory, made
''' by name.
''' </summary>
Partial Public Class ProcesoStocks

    ''' <summary>
    ''' Puts the quantity of the stock data into the warehouse: the history gets the movement (its
    ''' quantity above 0, or below when the data takes back what an input gave; under the movement
    ''' number, with its prices, date, kind, document, lot and location), the warehouse's physical
    ''' stock (its row made on a first input) and, for a lot, the lot's stock at its location (likewise)
    ''' go up. An article of a type that keeps no stock moves nothing (Info); an unknown article or a
    ''' movement with no warehouse is an error (Erroneo, with the reason). The result names the history
    ''' line, the movement number and the quantities moved.
    ''' </summary>
    <Task()> Public Shared Function Entrada(ByVal data As DataNumeroMovimientoSinc, ByVal services As ServiceProvider) As StockUpdateData
        Dim s As StockData = data.Datos
        Dim r As New StockUpdateData
        r.IDArticulo = s.Articulo
        r.IDAlmacen = s.Almacen
        r.Cantidad = s.Cantidad
        r.IDLineaOrigen = s.IDDocumento
        r.NumeroMovimiento = data.NumeroMovimiento

        Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(s.Articulo)
        If dtArt.Rows.Count = 0 Then
            r.Estado = EstadoStock.Erroneo
            r.Detalle = String.Format("El artículo {0} no existe.", s.Articulo)
            Return r
        End If
        If Not TipoGestionaStock(dtArt.Rows(0)) Then
            r.Estado = EstadoStock.Info
            Return r
        End If
        If Length(s.Almacen) = 0 Then
            r.Estado = EstadoStock.Erroneo
            r.Detalle = String.Format("La entrada del artículo {0} no tiene almacén.", s.Articulo)
            Return r
        End If

        Dim dtAA As DataTable = New ArticuloAlmacen().SelOnPrimaryKey(s.Articulo, s.Almacen)
        If dtAA.Rows.Count = 0 Then
            Dim nuevo As DataRow = dtAA.NewRow
            nuevo("IDArticulo") = s.Articulo
            nuevo("IDAlmacen") = s.Almacen
            nuevo("StockFisico") = 0
            dtAA.Rows.Add(nuevo)
        End If
        dtAA.Rows(0)("StockFisico") = Nz(dtAA.Rows(0)("StockFisico"), 0) + s.Cantidad
        BusinessHelper.UpdateTable(dtAA)

        If Length(s.Lote) > 0 Then
            Dim f As New Filter
            f.Add(New StringFilterItem("IDArticulo", s.Articulo))
            f.Add(New StringFilterItem("IDAlmacen", s.Almacen))
            f.Add(New StringFilterItem("Lote", s.Lote))
            f.Add(New StringFilterItem("Ubicacion", s.Ubicacion & String.Empty))
            Dim dtLote As DataTable = New ArticuloAlmacenLote().Filter(f)
            If dtLote.Rows.Count = 0 Then
                Dim nl As DataRow = dtLote.NewRow
                nl("IDArticulo") = s.Articulo
                nl("IDAlmacen") = s.Almacen
                nl("Lote") = s.Lote
                nl("Ubicacion") = s.Ubicacion & String.Empty
                nl("StockFisico") = 0
                nl("StockFisico2") = 0
                dtLote.Rows.Add(nl)
            End If
            dtLote.Rows(0)("StockFisico") = Nz(dtLote.Rows(0)("StockFisico"), 0) + s.Cantidad
            dtLote.Rows(0)("StockFisico2") = Nz(dtLote.Rows(0)("StockFisico2"), 0) + s.Cantidad2
            BusinessHelper.UpdateTable(dtLote)
        End If

        Valorar(s, False, 0)
        Dim dtMov As DataTable = New HistoricoMovimiento().AddNew
        Dim drMov As DataRow = dtMov.NewRow
        drMov("IDLineaMovimiento") = AdminData.GetAutoNumeric
        drMov("IDMovimiento") = data.NumeroMovimiento
        drMov("IDArticulo") = s.Articulo
        drMov("IDAlmacen") = s.Almacen
        drMov("FechaDocumento") = IIf(s.FechaDocumento = Date.MinValue, Date.Today, s.FechaDocumento)
        drMov("IDTipoMovimiento") = s.TipoMovimiento
        drMov("Cantidad") = s.Cantidad
        drMov("PrecioA") = s.PrecioA
        drMov("PrecioB") = s.PrecioB
        drMov("Documento") = s.Documento
        If dtMov.Columns.Contains("Lote") AndAlso Length(s.Lote) > 0 Then drMov("Lote") = s.Lote
        If dtMov.Columns.Contains("Ubicacion") AndAlso Length(s.Ubicacion) > 0 Then drMov("Ubicacion") = s.Ubicacion
        dtMov.Rows.Add(drMov)
        BusinessHelper.UpdateTable(dtMov)

        r.IDLineaMovimiento = drMov("IDLineaMovimiento")
        r.CantidadMovimiento = s.Cantidad
        If s.Cantidad2 <> 0 Then r.CantidadMovimiento2 = s.Cantidad2
        r.Estado = EstadoStock.Ok
        Return r
    End Function

    ''' <summary>Whether the type of the article (its row) keeps stock (TipoArticulo.GestionStock); one of no known type does.</summary>
    Private Shared Function TipoGestionaStock(ByVal articulo As DataRow) As Boolean
        If Length(articulo("IDTipo")) = 0 Then Return True
        Dim dtTipo As DataTable = New TipoArticulo().SelOnPrimaryKey(articulo("IDTipo"))
        If dtTipo.Rows.Count = 0 Then Return True
        Return CBool(Nz(dtTipo.Rows(0)("GestionStock"), True))
    End Function

    ''' <summary>
    ''' A transfer under one movement number: Salidas(i) leaves its warehouse (lot, location) and
    ''' Entradas(i) comes into the other; the two lists pair by position.
    ''' </summary>
    <Serializable()> Public Class DataTransferenciaDesgloseLote
        Public NumeroMovimiento As Integer
        Public Salidas() As StockData
        Public Entradas() As StockData

        Public Sub New(ByVal NumeroMovimiento As Integer, ByVal Salidas() As StockData, ByVal Entradas() As StockData)
            Me.NumeroMovimiento = NumeroMovimiento
            Me.Salidas = Salidas
            Me.Entradas = Entradas
        End Sub
    End Class

    ''' <summary>
    ''' Makes each pair of the transfer, the output first: an output or input that ends in error
    ''' raises its reason, which stops the transfer (the callers run it in their transaction). The
    ''' results of every movement come back in order.
    ''' </summary>
    <Task()> Public Shared Function TransferenciaDesgloseLote(ByVal data As DataTransferenciaDesgloseLote, ByVal services As ServiceProvider) As StockUpdateData()
        Dim resultados As New List(Of StockUpdateData)
        If data.Salidas Is Nothing Then Return resultados.ToArray
        For i As Integer = 0 To data.Salidas.Length - 1
            Dim rs As StockUpdateData = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf Salida, New DataNumeroMovimientoSinc(data.NumeroMovimiento, data.Salidas(i), True), services)
            resultados.Add(rs)
            If rs.Estado = EstadoStock.Erroneo Then ApplicationService.GenerateError(rs.Detalle)
            If Not data.Entradas Is Nothing AndAlso i < data.Entradas.Length Then
                Dim re As StockUpdateData = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf Entrada, New DataNumeroMovimientoSinc(data.NumeroMovimiento, data.Entradas(i), True), services)
                resultados.Add(re)
                If re.Estado = EstadoStock.Erroneo Then ApplicationService.GenerateError(re.Detalle)
            End If
        Next
        Return resultados.ToArray
    End Function

    ''' <summary>The assembly and class of the accounting of permanent inventory (InventariosPermanentes) to make.</summary>
    <Serializable()> Public Class DataCreateIStockClass
        Public Ensamblado As String
        Public Clase As String

        Public Sub New(ByVal Ensamblado As String, ByVal Clase As String)
            Me.Ensamblado = Ensamblado
            Me.Clase = Clase
        End Sub
    End Class

    ''' <summary>
    ''' The accounting of permanent inventory, made from its assembly and class by name (Negocio does not
    ''' reference it); Nothing when the assembly is not there or its class is not an
    ''' IStockInventarioPermanente.
    ''' </summary>
    <Task()> Public Shared Function CreateIStockInventarios(ByVal data As DataCreateIStockClass, ByVal services As ServiceProvider) As IStockInventarioPermanente
        Dim asm As System.Reflection.Assembly
        Try
            asm = System.Reflection.Assembly.Load(data.Ensamblado)
        Catch ex As System.IO.IOException
            Return Nothing
        End Try
        Dim t As Type = asm.GetType(data.Clase, False, True)
        If t Is Nothing OrElse Not GetType(IStockInventarioPermanente).IsAssignableFrom(t) Then Return Nothing
        Return CType(Activator.CreateInstance(t), IStockInventarioPermanente)
    End Function

End Class

''' <summary>Where the accounting of permanent inventory lives (073 Financiero), for ProcesoStocks.CreateIStockInventarios.</summary>
Public NotInheritable Class InventariosPermanentes
    Public Const ENSAMBLADO_INV_PERMANENTE_STOCKS As String = "Expertis.Business.Financiero"
    Public Const CLASE_INV_PERMANENTE_STOCKS As String = "Cyrinex.Expertis.Business.Financiero.InvPermanenteStock"

    Private Sub New()
    End Sub
End Class
