''' <summary>
''' The winery's operations (tbBdgOperacion, keyed by NOperacion; the work order screen lists those of
''' an order by IDOrden). Its task AjusteNegativoOF takes back part of what a work order made.
''' </summary>
Public Class BdgOperacion
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbBdgOperacion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' A negative adjustment of a work order: the order, what it has made, its article's warehouse,
    ''' lot and location, the date, the quantity (below 0), the movement type the article leaves
    ''' with, the component lines to give back (their QDescontar below 0) and the type they come
    ''' back with.
    ''' </summary>
    <Serializable()> Public Class dataAjusteNegativoOF
        Public IDOrden As Integer
        Public NOrden As String
        Public QFabricada As Double
        Public IDArticulo As String
        Public IDAlmacen As String
        Public Lote As String
        Public IDUbicacion As String
        Public Fecha As Date
        Public Cantidad As Double
        Public IDTipoMovimientoSalida As Integer
        Public Componentes As DataTable
        Public IDTipoMovimientoEntrada As Integer

        Public Sub New(ByVal IDOrden As Integer, ByVal NOrden As String, ByVal QFabricada As Double, _
                       ByVal IDArticulo As String, ByVal IDAlmacen As String, ByVal Lote As String, ByVal IDUbicacion As String, _
                       ByVal Fecha As Date, ByVal Cantidad As Double, ByVal IDTipoMovimientoSalida As Integer, _
                       ByVal Componentes As DataTable, ByVal IDTipoMovimientoEntrada As Integer)
            Me.IDOrden = IDOrden
            Me.NOrden = NOrden
            Me.QFabricada = QFabricada
            Me.IDArticulo = IDArticulo
            Me.IDAlmacen = IDAlmacen
            Me.Lote = Lote
            Me.IDUbicacion = IDUbicacion
            Me.Fecha = Fecha
            Me.Cantidad = Cantidad
            Me.IDTipoMovimientoSalida = IDTipoMovimientoSalida
            Me.Componentes = Componentes
            Me.IDTipoMovimientoEntrada = IDTipoMovimientoEntrada
        End Sub
    End Class

    ''' <summary>
    ''' Takes back the quantity (below 0) of what the order made, in one movement: its article leaves
    ''' its warehouse (lot and location) with the output type, each component line comes back into
    ''' its warehouse (its lot and location) by what it would have consumed with the input type and
    ''' consumes that much less (QConsumida), and the order's made quantity becomes QFabricada plus
    ''' the quantity. A movement that fails undoes them all. The results of the movements are returned.
    ''' </summary>
    <Task()> Public Shared Function AjusteNegativoOF(ByVal data As dataAjusteNegativoOF, ByVal services As ServiceProvider) As StockUpdateData()
        Dim resultado As New List(Of StockUpdateData)
        AdminData.BeginTx()
        Dim numero As Integer = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf ProcesoStocks.NuevoNumeroMovimiento, Nothing, services)

        Dim s As New StockData(data.IDArticulo, data.IDAlmacen, data.Cantidad, 0, 0, data.Fecha, CType(data.IDTipoMovimientoSalida, enumTipoMovimiento), data.NOrden, data.IDOrden)
        s.Lote = data.Lote & String.Empty
        s.Ubicacion = data.IDUbicacion & String.Empty
        resultado.Add(ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf ProcesoStocks.Entrada, New DataNumeroMovimientoSinc(numero, s, True), services))

        If data.Componentes IsNot Nothing Then
            Dim estructura As New Produccion.OrdenEstructura
            For Each material As DataRow In data.Componentes.Rows
                Dim q As Double = Nz(material("QDescontar"), 0)
                Dim c As New StockData(material("IDComponente") & String.Empty, material("IDAlmacen") & String.Empty, -q, 0, 0, data.Fecha, CType(data.IDTipoMovimientoEntrada, enumTipoMovimiento), data.NOrden, data.IDOrden)
                c.Lote = material("Lote") & String.Empty
                c.Ubicacion = material("Ubicacion") & String.Empty
                resultado.Add(ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf ProcesoStocks.Entrada, New DataNumeroMovimientoSinc(numero, c, True), services))

                Dim dtLinea As DataTable = estructura.SelOnPrimaryKey(material("IDOrdenEstructura"))
                If dtLinea.Rows.Count > 0 Then
                    dtLinea.Rows(0)("QConsumida") = Nz(dtLinea.Rows(0)("QConsumida"), 0) + q
                    BusinessHelper.UpdateTable(dtLinea)
                End If
            Next
        End If

        If resultado.Exists(Function(r) r.Estado = EstadoStock.Erroneo) Then
            AdminData.RollBackTx()
            Return resultado.ToArray
        End If

        Dim dtOrden As DataTable = New Produccion.OrdenFabricacion().SelOnPrimaryKey(data.IDOrden)
        If dtOrden.Rows.Count > 0 Then
            dtOrden.Rows(0)("QFabricada") = data.QFabricada + data.Cantidad
            BusinessHelper.UpdateTable(dtOrden)
        End If
        AdminData.CommitTx(True)
        Return resultado.ToArray
    End Function

End Class
