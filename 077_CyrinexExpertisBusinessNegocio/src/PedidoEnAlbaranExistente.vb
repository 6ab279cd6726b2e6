' Adds the lines of sales orders to an existing delivery note identified by IDAlbaran. The process
' groups the given CrearAlbaranVentaInfo entries and accepts exactly one resulting header. It then
' opens the DocumentoAlbaranVenta for that IDAlbaran and passes it through line creation, pricing,
' kits, phantom articles, analytics, representatives, lots, tax bases, totals, weights, status,
' saving and stock update. A separate pair of tasks applies the same single-group check and turns
' that header into a Filter built from its values.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Public Class PrcAlbaranPedidoEnAlbaranExistente
    Inherits Process

    ''' <summary>
    ''' Each task's input type is the previous task's output: DataPedidoAlbaranar becomes
    ''' DataPedidoAlbaranado, then a DocumentoAlbaranVenta shared by the following tasks.
    ''' GrabarDocumento is registered after every calculation and status task.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPedidoAlbaranar, DataPedidoAlbaranado)(AddressOf PrepararAgrupacionPedidos)
        AddTask(Of DataPedidoAlbaranado, DocumentoAlbaranVenta)(AddressOf AlbaranPedidoEnAlbaranExistente.RecuperarDocumentoAlbaran)
        AddTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVentaPedidos.CrearLineasDesdePedido)
        AddTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoComunes.CalcularImporteLineasAlbaran)
        AddTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.GestionArticulosKit)
        AddTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.GestionArticulosFantasma)
        AddTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVentaPedidos.CopiarAnalitica)
        AddTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVentaPedidos.CopiarRepresentantes)
        AddTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.AsignarAlbaranVentaLotes)
        AddTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.CalcularBasesImponibles)
        AddTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoComunes.TotalDocumento)
        AddTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.TotalPesos)
        AddTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.ActualizarEstadoAlbaran)
        AddTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.GrabarDocumento)
        AddTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.AñadirAResultado)
        AddTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.ActualizacionAutomaticaStock)
        ' The final task declares an Object input and returns the AlbaranLogProcess.
        AddTask(Of Object, AlbaranLogProcess)(AddressOf ProcesoComunes.ResultadoAlbaran)
    End Sub

    ''' <summary>
    ''' The orders must collapse into exactly one header. If three order entries group into one
    ''' header, that header is returned with data.IDAlbaran; two headers, or none, raise the
    ''' not-groupable error.
    ''' </summary>
    <Task()> Public Shared Function PrepararAgrupacionPedidos(ByVal data As DataPedidoAlbaranar, ByVal services As ServiceProvider) As DataPedidoAlbaranado
        ' Only PedidosInfo carries data here. The other constructor arguments are String.Empty,
        ' today's date, String.Empty and 0, whereas AgruparPedidos below passes Nothing for them.
        Dim dataPrcAlbaranar As DataPrcAlbaranar = New DataPrcAlbaranar(data.PedidosInfo, String.Empty, Today.Date, String.Empty, 0)
        Dim res() As AlbCabVentaPedido
        res = ProcessServer.ExecuteTask(Of DataPrcAlbaranar, AlbCabVentaPedido())(AddressOf ProcesoAlbaranVentaPedidos.AgruparPedidos, _
                                        dataPrcAlbaranar, services)
        If res.Length = 1 Then
            Return New DataPedidoAlbaranado(data.IDAlbaran, res(0))
        Else
            ApplicationService.GenerateError("Las líneas de albaran seleccionadas no son agrupables.")
        End If
    End Function

End Class

<Serializable()> _
 Public Class DataPedidoAlbaranar
    Public IDAlbaran As Integer
    Public PedidosInfo() As CrearAlbaranVentaInfo

    Public Sub New(ByVal IDAlbaran As Integer, ByVal PedidosInfo() As CrearAlbaranVentaInfo)
        Me.IDAlbaran = IDAlbaran
        Me.PedidosInfo = PedidosInfo
    End Sub
End Class

Public Class DataPedidoAlbaranado
    Public IDAlbaran As Integer
    Public CabeceraAlbaran As AlbCabVenta
    Public Sub New(ByVal IDAlbaran As Integer, ByVal CabeceraAlbaran As AlbCabVenta)
        Me.IDAlbaran = IDAlbaran
        Me.CabeceraAlbaran = CabeceraAlbaran
    End Sub
End Class

Public Class AlbaranPedidoEnAlbaranExistente

    ''' <summary>
    ''' The document is built from a key array holding IDAlbaran, then its Cabecera is overwritten
    ''' with the grouped header.
    ''' </summary>
    <Task()> Public Shared Function RecuperarDocumentoAlbaran(ByVal data As DataPedidoAlbaranado, ByVal services As ServiceProvider) As DocumentoAlbaranVenta
        Dim objDocumento As New DocumentoAlbaranVenta(New Object() {data.IDAlbaran})
        objDocumento.Cabecera = data.CabeceraAlbaran
        Return objDocumento
    End Function

    ''' <summary>
    ''' Applies the same single-group rule as PrepararAgrupacionPedidos, but turns the one header
    ''' into a Filter through CrearFiltroPedidoAlbaran instead of a document.
    ''' </summary>
    <Task()> Public Shared Function AgruparPedidos(ByVal IDPedidos() As CrearAlbaranVentaInfo, ByVal services As ServiceProvider) As Filter
        Dim dt As DataPrcAlbaranar = New DataPrcAlbaranar(IDPedidos, Nothing, Nothing, Nothing, Nothing)
        Dim pedidosAgrupables() As AlbCabVentaPedido = ProcessServer.ExecuteTask(Of DataPrcAlbaranar, AlbCabVentaPedido())(AddressOf ProcesoAlbaranVentaPedidos.AgruparPedidos, dt, services)
        If pedidosAgrupables.Length = 1 Then
            Return ProcessServer.ExecuteTask(Of AlbCabVentaPedido, Filter)(AddressOf CrearFiltroPedidoAlbaran, pedidosAgrupables(0), services)
        Else
            ApplicationService.GenerateError("Las líneas de albaran seleccionadas no son agrupables.")
        End If
    End Function

    ''' <summary>
    ''' Estado must differ from Aprobado, and client, currency, shipping form, shipping condition,
    ''' address and EDI must equal the header's values.
    ''' </summary>
    <Task()> Public Shared Function CrearFiltroPedidoAlbaran(ByVal dataAgrupacion As AlbCabVentaPedido, ByVal services As ServiceProvider) As Filter
        Dim pgAlbV As ParametroAlbaranVenta = services.GetService(Of ParametroAlbaranVenta)()
        Dim fPortada As New Filter
        fPortada.Add("Estado", FilterOperator.NotEqual, enumaccEstado.Aprobado)
        fPortada.Add("IDCliente", FilterOperator.Equal, dataAgrupacion.IDCliente)
        fPortada.Add("IDMoneda", FilterOperator.Equal, dataAgrupacion.IDMoneda)
        fPortada.Add("IDFormaEnvio", FilterOperator.Equal, dataAgrupacion.IDFormaEnvio)
        fPortada.Add("IDCondicionEnvio", FilterOperator.Equal, dataAgrupacion.IDCondicionEnvio)
        fPortada.Add("IDDireccion", FilterOperator.Equal, dataAgrupacion.IdDireccion)
        ' Optional header fields are added only when non-empty, so an empty IDModoTransporte,
        ' IDBancoPropio, Muelle, PuntoDescarga or IDClienteDistribuidor leaves that column
        ' unconstrained.
        If Length(dataAgrupacion.IDModoTransporte) > 0 Then
            fPortada.Add("IDModoTransporte", FilterOperator.Equal, dataAgrupacion.IDModoTransporte)
        End If
        If Length(dataAgrupacion.IDBancoPropio) > 0 Then
            fPortada.Add("IDBancoPropio", FilterOperator.Equal, dataAgrupacion.IDBancoPropio)
        End If
        fPortada.Add("EDI", FilterOperator.Equal, dataAgrupacion.EDI)
        If Length(dataAgrupacion.Muelle) > 0 Then
            fPortada.Add("Muelle", FilterOperator.Equal, dataAgrupacion.Muelle)
        End If
        If Length(dataAgrupacion.PuntoDescarga) > 0 Then
            fPortada.Add("PuntoDescarga", FilterOperator.Equal, dataAgrupacion.PuntoDescarga)
        End If
        If Length(dataAgrupacion.IDClienteDistribuidor) > 0 Then
            fPortada.Add("IDClienteDistribuidor", FilterOperator.Equal, dataAgrupacion.IDClienteDistribuidor)
        End If
        ' With a deposit warehouse, only rows of the deposit type from ParametroAlbaranVenta and
        ' the same IDAlmacenDeposito match. Otherwise a nested Or group accepts the default type
        ' or any row with Sistema False.
        If Length(dataAgrupacion.IDAlmacenDeposito) > 0 Then
            fPortada.Add("IDTipoAlbaran", FilterOperator.Equal, pgAlbV.TipoAlbaranDeDeposito)
            fPortada.Add("IDAlmacenDeposito", FilterOperator.Equal, dataAgrupacion.IDAlmacenDeposito)
        Else
            Dim fTipoAlbaran As New Filter(FilterUnionOperator.Or)
            fTipoAlbaran.Add("IDTipoAlbaran", FilterOperator.Equal, pgAlbV.TipoAlbaranPorDefecto)
            fTipoAlbaran.Add("Sistema", FilterOperator.Equal, False)
            fPortada.Add(fTipoAlbaran)
        End If
        ' When grouping is by order, a row matches if its IDPedido passes the IsNullFilterItem
        ' check or equals IDOrigen; with IDOrigen 5, rows with IDPedido 5 also match.
        If dataAgrupacion.Agrupacion = enummcAgrupAlbaran.Pedido Then
            Dim fOriPedido As New Filter(FilterUnionOperator.Or)
            fOriPedido.Add(New IsNullFilterItem("IDPedido", True))
            fOriPedido.Add("IDPedido", FilterOperator.Equal, dataAgrupacion.IDOrigen)
            fPortada.Add(fOriPedido)
        End If
        ' IDDaa is compared only when the general parameter GestionBodegas is on.
        Dim pgV As ParametroGeneral = services.GetService(Of ParametroGeneral)()
        If pgV.GestionBodegas Then
            fPortada.Add("IDDaa", FilterOperator.Equal, dataAgrupacion.IDDAA)
        End If
        Return fPortada
    End Function

End Class
