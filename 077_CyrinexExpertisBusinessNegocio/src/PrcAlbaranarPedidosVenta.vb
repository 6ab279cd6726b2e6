Option Compare Text

''' <summary>
''' The shipments' run (156 MntoExpediciones, Consumos): the order lines ticked (DataPrcAlbaranar)
''' are grouped into the delivery notes they can share (ProcesoAlbaranVentaPedidos.AgruparPedidos);
''' each group gets a new delivery note of the type, counter and date given, with the header values
''' of its first order, and then the same steps as an order put into an existing note: its lines
''' from the order lines (which take the quantity as served), amounts, kits, analytic split,
''' representatives, lots, bases, totals, weights, state, saved, logged, stock moved. The run's log
''' lists the notes made.
''' </summary>
Public Class PrcAlbaranarPedidosVenta
    Inherits Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process

    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcAlbaranar, AlbaranLogProcess)(AddressOf AlbaranarPedidos)
    End Sub

    <Task()> Public Shared Function AlbaranarPedidos(ByVal data As DataPrcAlbaranar, ByVal services As ServiceProvider) As AlbaranLogProcess
        Dim log As AlbaranLogProcess = services.GetService(Of AlbaranLogProcess)()
        Dim grupos() As AlbCabVentaPedido = ProcessServer.ExecuteTask(Of DataPrcAlbaranar, AlbCabVentaPedido())(AddressOf ProcesoAlbaranVentaPedidos.AgruparPedidos, data, services)
        For Each grupo As AlbCabVentaPedido In grupos
            Dim IDAlbaran As Integer = CrearCabecera(data, grupo, services)
            Dim doc As New DocumentoAlbaranVenta(IDAlbaran)
            doc.Cabecera = grupo
            ProcessServer.ExecuteTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVentaPedidos.CrearLineasDesdePedido, doc, services)
            ProcessServer.ExecuteTask(Of DocumentCabLin)(AddressOf ProcesoComunes.CalcularImporteLineasAlbaran, doc, services)
            ProcessServer.ExecuteTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.GestionArticulosKit, doc, services)
            ProcessServer.ExecuteTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.GestionArticulosFantasma, doc, services)
            ProcessServer.ExecuteTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVentaPedidos.CopiarAnalitica, doc, services)
            ProcessServer.ExecuteTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVentaPedidos.CopiarRepresentantes, doc, services)
            ProcessServer.ExecuteTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.AsignarAlbaranVentaLotes, doc, services)
            ProcessServer.ExecuteTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.CalcularBasesImponibles, doc, services)
            ProcessServer.ExecuteTask(Of DocumentCabLin)(AddressOf ProcesoComunes.TotalDocumento, doc, services)
            ProcessServer.ExecuteTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.TotalPesos, doc, services)
            ProcessServer.ExecuteTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.ActualizarEstadoAlbaran, doc, services)
            ProcessServer.ExecuteTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.GrabarDocumento, doc, services)
            ProcessServer.ExecuteTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.AñadirAResultado, doc, services)
            ProcessServer.ExecuteTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.ActualizacionAutomaticaStock, doc, services)
        Next
        Return log
    End Function

    ''' <summary>
    ''' Saves the header of a new note for a group: the columns it shares with the group's first
    ''' order (payment, rates, discount, ...) and the group's values, numbered from the counter given
    ''' (else the notes' default counter), of the type given (else the default type), on the date given.
    ''' </summary>
    Private Shared Function CrearCabecera(ByVal data As DataPrcAlbaranar, ByVal grupo As AlbCabVentaPedido, ByVal services As ServiceProvider) As Integer
        Dim dtPed As DataTable = New PedidoVentaCabecera().SelOnPrimaryKey(grupo.LineasPedido(0).IDPedido)
        Dim ped As DataRow = dtPed.Rows(0)
        Dim dtCab As DataTable = New AlbaranVentaCabecera().AddNew()
        Dim cab As DataRow = dtCab.NewRow
        For Each c As DataColumn In ped.Table.Columns
            If c.ColumnName.EndsWith("Audi") Then Continue For
            Select Case c.ColumnName
                Case "IDPedido", "IDContador", "Estado"
                    Continue For
            End Select
            If dtCab.Columns.Contains(c.ColumnName) Then cab(c.ColumnName) = ped(c)
        Next

        Dim IDTipoAlbaran As String = data.IDTipoAlbaran
        If Length(IDTipoAlbaran) = 0 Then IDTipoAlbaran = services.GetService(Of ParametroAlbaranVenta)().TipoAlbaranPorDefecto
        Dim IDContador As String = data.IDContador
        If Length(IDContador) = 0 Then
            Dim dc As Contador.DefaultCounter = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(AlbaranVentaCabecera).Name, services)
            If Not dc Is Nothing Then IDContador = dc.CounterID
        End If
        If Length(IDContador) = 0 Then ApplicationService.GenerateError("No hay contador predeterminado para los albaranes de venta.")

        Dim IDAlbaran As Integer = AdminData.GetAutoNumeric
        cab("IDAlbaran") = IDAlbaran
        cab("IDContador") = IDContador
        cab("NAlbaran") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, IDContador, services)
        cab("FechaAlbaran") = data.FechaAlbaran
        If Length(IDTipoAlbaran) > 0 Then
            cab("IDTipoAlbaran") = IDTipoAlbaran
            Dim dtTipo As DataTable = New TipoAlbaran().SelOnPrimaryKey(IDTipoAlbaran)
            If dtTipo.Rows.Count > 0 Then cab("Sistema") = Nz(dtTipo.Rows(0)("Sistema"), False)
        End If
        cab("IDCliente") = grupo.IDCliente
        cab("IDMoneda") = grupo.IDMoneda
        cab("IDDireccion") = grupo.IdDireccion
        If grupo.Agrupacion = enummcAgrupAlbaran.mcPedido Then cab("IDPedido") = grupo.IDOrigen
        cab("Estado") = enumavcEstadoFactura.avcNoFacturado
        dtCab.Rows.Add(cab)
        BusinessHelper.UpdateTable(GetType(AlbaranVentaCabecera).Name, dtCab)
        Return IDAlbaran
    End Function

End Class
