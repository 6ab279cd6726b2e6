Option Compare Text

Partial Public Class AlbaranVentaCabecera

#Region " Addnew / Update "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresPredeterminados)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarNumeroAlbaran)
    End Sub

    ''' <summary>
    ''' A new sales delivery note (the screen's new record): its id (so that the lines added with it
    ''' take it), today's date, not invoiced, in the company's currency (A) at its rates, and the number
    ''' its default counter would give, as a preview (the number is taken on saving).
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDAlbaran")) = 0 Then data("IDAlbaran") = AdminData.GetAutoNumeric
        If Length(data("FechaAlbaran")) = 0 Then data("FechaAlbaran") = Date.Today
        If Length(data("Estado")) = 0 Then data("Estado") = CInt(enumavcEstadoFactura.avcNoFacturado)
        If Length(data("IDMoneda")) = 0 Then
            Dim monedaA As MonedaInfo = services.GetService(Of MonedaCache)().MonedaA
            data("IDMoneda") = monedaA.ID
            data("CambioA") = monedaA.CambioA
            data("CambioB") = monedaA.CambioB
        End If
        Dim datos As New Contador.DatosDefaultCounterValue(data, GetType(AlbaranVentaCabecera).Name, "NAlbaran")
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, datos, services)
    End Sub

    ''' <summary>
    ''' A delivery note saved: it has a customer; saved for the first time, its id when it has none and
    ''' its number from its counter (IDContador), else its id.
    ''' </summary>
    <Task()> Public Shared Sub AsignarNumeroAlbaran(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Deleted Then Exit Sub
        If Length(data("IDCliente")) = 0 Then ApplicationService.GenerateError("El Cliente es un dato obligatorio.")
        If data.RowState <> DataRowState.Added Then Exit Sub
        If Length(data("IDAlbaran")) = 0 Then data("IDAlbaran") = AdminData.GetAutoNumeric
        If Length(data("IDContador")) > 0 Then
            data("NAlbaran") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, CStr(data("IDContador")), services)
        ElseIf Length(data("NAlbaran")) = 0 Then
            data("NAlbaran") = CStr(data("IDAlbaran"))
        End If
    End Sub

#End Region

    ''' <summary>A delivery note whose prices are sought again, and the date of the tariffs to apply.</summary>
    <Serializable()> Public Class DataPrecioOptimo
        Public IDAlbaran As Integer
        Public Fecha As Date

        Public Sub New(ByVal IDAlbaran As Integer, ByVal Fecha As Date)
            Me.IDAlbaran = IDAlbaran
            Me.Fecha = Fecha
        End Sub
    End Class

    ''' <summary>
    ''' The best price of a delivery note: each line not invoiced takes the customer's tariff price and
    ''' discounts on the date given for the whole quantity of its article in the note; the lines' amounts,
    ''' the note's bases, VAT and total are worked out again and the note is saved.
    ''' </summary>
    <Task()> Public Shared Sub PrecioOptimo(ByVal data As DataPrecioOptimo, ByVal services As ServiceProvider)
        Dim doc As New DocumentoAlbaranVenta(data.IDAlbaran)
        If doc.HeaderRow Is Nothing Then ApplicationService.GenerateError("El albarán | no existe.", Quoted(data.IDAlbaran))
        Dim IDCliente As String = doc.HeaderRow("IDCliente") & String.Empty
        Dim totales As New Dictionary(Of String, Double)(StringComparer.OrdinalIgnoreCase)
        For Each lin As DataRow In doc.LineasVigentes()
            Dim IDArticulo As String = lin("IDArticulo") & String.Empty
            If Length(IDArticulo) = 0 Then Continue For
            If Not totales.ContainsKey(IDArticulo) Then totales(IDArticulo) = 0
            totales(IDArticulo) += Nz(lin("QServida"), 0)
        Next
        For Each lin As DataRow In doc.LineasVigentes()
            Dim IDArticulo As String = lin("IDArticulo") & String.Empty
            If Length(IDArticulo) = 0 Then Continue For
            If Nz(lin("EstadoFactura"), 0) <> enumavlEstadoFactura.avlNoFacturado Then Continue For
            Dim t As DataTarifaComercial = ProcessServer.ExecuteTask(Of DataCalculoTarifaComercial, DataTarifaComercial)(AddressOf ProcesoComercial.TarifaComercial, _
                New DataCalculoTarifaComercial(IDArticulo, IDCliente, totales(IDArticulo), data.Fecha), services)
            lin("Precio") = t.Precio
            lin("Dto1") = t.Dto1
            lin("Dto2") = t.Dto2
            lin("Dto3") = t.Dto3
            lin("UdValoracion") = If(t.UDValoracion > 0, t.UDValoracion, 1)
        Next
        ProcessServer.ExecuteTask(Of DocumentCabLin)(AddressOf ProcesoComunes.CalcularImporteLineasAlbaran, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.CalcularBasesImponibles, doc, services)
        ProcessServer.ExecuteTask(Of DocumentCabLin)(AddressOf ProcesoComunes.TotalDocumento, doc, services)
        doc.SetData()
    End Sub

    ''' <summary>
    ''' The note goes in the company's own transport: its carrier's data (company and its tax code) are
    ''' the company's (tbDatosEmpresa), and the note is saved.
    ''' </summary>
    <Task()> Public Shared Sub AñadirTransportePropio(ByVal IDAlbaran As Integer, ByVal services As ServiceProvider)
        Dim cab As New AlbaranVentaCabecera
        Dim dt As DataTable = cab.SelOnPrimaryKey(IDAlbaran)
        If dt.Rows.Count = 0 Then ApplicationService.GenerateError("El albarán | no existe.", Quoted(IDAlbaran))
        Dim empresa As DatosEmpresaInfo = ProcessServer.ExecuteTask(Of Object, DatosEmpresaInfo)(AddressOf DatosEmpresa.ObtenerDatosEmpresa, Nothing, services)
        dt.Rows(0)("EmpresaTransp") = If(Length(empresa.RazonSocial) > 0, empresa.RazonSocial, empresa.DescEmpresa)
        dt.Rows(0)("CifTransportista") = empresa.CIF
        BusinessHelper.UpdateTable(GetType(AlbaranVentaCabecera).Name, dt)
    End Sub

    ''' <summary>
    ''' Gives one carrier's note number to the delivery notes checked over the user's companies (rows
    ''' with IDAlbaran and IDBaseDatos): the number is the current value of the counter of parameter
    ''' CNTRANS, written in each company's notes that have none yet; then the counter moves on. Returns
    ''' the number given.
    ''' </summary>
    <Task()> Public Shared Function AsignarNotasTransportistaMultiEmpresa(ByVal data As DataTable, ByVal services As ServiceProvider) As String
        Dim IDContador As String = New Parametro().Texto("CNTRANS")
        If Length(IDContador) = 0 Then ApplicationService.GenerateError("El parámetro CNTRANS no tiene valor establecido.")
        Dim dtContador As DataTable = New Contador().SelOnPrimaryKey(IDContador)
        If dtContador.Rows.Count = 0 Then ApplicationService.GenerateError("El contador | no existe o no está correctamente configurado", "CNTRANS")
        Dim nota As String = dtContador.Rows(0)("Contador") & String.Empty
        CambiarNotasPorEmpresa(data.Select("NotaTransportista IS NULL"), nota)
        ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, IDContador, services)
        Return nota
    End Function

    ''' <summary>Takes away the carrier's note number of the delivery notes checked over the user's companies that have one.</summary>
    <Task()> Public Shared Sub DesAsignarNotasTransportistaMultiEmpresa(ByVal data As DataTable, ByVal services As ServiceProvider)
        CambiarNotasPorEmpresa(data.Select("NotaTransportista IS NOT NULL"), Nothing)
    End Sub

    ''' <summary>Writes the note number (Nothing: none) in the notes of the rows given, each in its company's database.</summary>
    Private Shared Sub CambiarNotasPorEmpresa(ByVal filas() As DataRow, ByVal nota As String)
        Dim sesion As Guid = AdminData.GetSessionInfo().DataBase.DataBaseID
        Dim porBase As New Dictionary(Of Guid, List(Of Object))
        For Each dr As DataRow In filas
            Dim id As Guid = If(dr.Table.Columns.Contains("IDBaseDatos") AndAlso Not dr.IsNull("IDBaseDatos"), CType(dr("IDBaseDatos"), Guid), sesion)
            If Not porBase.ContainsKey(id) Then porBase(id) = New List(Of Object)
            porBase(id).Add(dr("IDAlbaran"))
        Next
        Try
            For Each id As Guid In porBase.Keys
                AdminData.SetCurrentConnection(id)
                Dim dt As DataTable = New AlbaranVentaCabecera().Filter(New InListFilterItem("IDAlbaran", porBase(id).ToArray, FilterType.Numeric))
                For Each dr As DataRow In dt.Rows
                    dr("NotaTransportista") = If(nota Is Nothing, DBNull.Value, CObj(nota))
                Next
                BusinessHelper.UpdateTable(GetType(AlbaranVentaCabecera).Name, dt)
            Next
        Finally
            AdminData.SetCurrentConnection(sesion)
        End Try
    End Sub

End Class
