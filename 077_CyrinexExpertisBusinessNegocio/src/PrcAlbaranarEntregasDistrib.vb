Option Compare Text

''' <summary>
''' The credit notes of the deliveries made through a distributor: each delivery note given (one with
''' a distributor, IDClienteDistribuidor, not credited yet) gets a sales delivery note for the
''' distributor with its lines' quantities negated, valued and saved; the delivery keeps its credit
''' note (IDAlbaranAbono). The run's log lists the credit notes made.
''' </summary>
Public Class PrcAlbaranarEntregasDistrib
    Inherits Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process

    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcCrearAlbaranVentaAbono, AlbaranLogProcess)(AddressOf CrearAbonos)
    End Sub

    <Task()> Public Shared Function CrearAbonos(ByVal data As DataPrcCrearAlbaranVentaAbono, ByVal services As ServiceProvider) As AlbaranLogProcess
        Dim log As AlbaranLogProcess = services.GetService(Of AlbaranLogProcess)()
        For Each IDAlbaran As Integer In data.IDAlbaranes
            Dim dtOrigen As DataTable = New AlbaranVentaCabecera().SelOnPrimaryKey(IDAlbaran)
            If dtOrigen.Rows.Count = 0 Then ApplicationService.GenerateError("El albarán | no existe.", Quoted(IDAlbaran))
            Dim origen As DataRow = dtOrigen.Rows(0)
            If Length(origen("IDClienteDistribuidor")) = 0 Then ApplicationService.GenerateError("El albarán | no tiene distribuidor.", Quoted(origen("NAlbaran")))
            If Nz(origen("IDAlbaranAbono"), 0) <> 0 Then Continue For

            Dim IDAbono As Integer = AdminData.GetAutoNumeric
            Dim dtCab As DataTable = New AlbaranVentaCabecera().AddNew()
            Dim cab As DataRow = dtCab.NewRow
            CopiarColumnas(origen, cab)
            cab("IDAlbaran") = IDAbono
            cab("NAlbaran") = NumeroAbono(data.IDContador, services)
            cab("FechaAlbaran") = data.FechaAlbaran
            cab("IDCliente") = origen("IDClienteDistribuidor")
            cab("IDClienteDistribuidor") = DBNull.Value
            cab("IDAlbaranAbono") = DBNull.Value
            cab("Estado") = enumavcEstadoFactura.avcNoFacturado
            dtCab.Rows.Add(cab)
            BusinessHelper.UpdateTable(GetType(AlbaranVentaCabecera).Name, dtCab)

            Dim dtLineasOrigen As DataTable = New AlbaranVentaLinea().Filter(New NumberFilterItem("IDAlbaran", IDAlbaran))
            Dim dtLin As DataTable = New AlbaranVentaLinea().AddNew()
            For Each lo As DataRow In dtLineasOrigen.Rows
                Dim lin As DataRow = dtLin.NewRow
                CopiarColumnas(lo, lin)
                lin("IDLineaAlbaran") = AdminData.GetAutoNumeric
                lin("IDAlbaran") = IDAbono
                lin("QServida") = -Nz(lo("QServida"), 0)
                lin("QInterna") = -Nz(lo("QInterna"), 0)
                lin("EstadoStock") = enumavlEstadoStock.avlNoActualizado
                lin("EstadoFactura") = enumavlEstadoFactura.avlNoFacturado
                dtLin.Rows.Add(lin)
            Next
            BusinessHelper.UpdateTable(GetType(AlbaranVentaLinea).Name, dtLin)

            Dim doc As New DocumentoAlbaranVenta(IDAbono)
            ProcessServer.ExecuteTask(Of DocumentCabLin)(AddressOf ProcesoComunes.CalcularImporteLineasAlbaran, doc, services)
            ProcessServer.ExecuteTask(Of DocumentoAlbaranVenta)(AddressOf ProcesoAlbaranVenta.CalcularBasesImponibles, doc, services)
            ProcessServer.ExecuteTask(Of DocumentCabLin)(AddressOf ProcesoComunes.TotalDocumento, doc, services)
            doc.SetData()

            origen("IDAlbaranAbono") = IDAbono
            BusinessHelper.UpdateTable(GetType(AlbaranVentaCabecera).Name, dtOrigen)
            log.CreateData.AddCreatedElement(IDAbono, cab("NAlbaran") & String.Empty)
        Next
        Return log
    End Function

    ''' <summary>The credit note's number: from the counter given, else from the notes' default counter.</summary>
    Private Shared Function NumeroAbono(ByVal IDContador As String, ByVal services As ServiceProvider) As String
        If Length(IDContador) = 0 Then
            IDContador = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(AlbaranVentaCabecera).Name, services).CounterID
        End If
        If Length(IDContador) = 0 Then ApplicationService.GenerateError("No hay contador predeterminado para los albaranes de venta.")
        Return ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, IDContador, services)
    End Function

    ''' <summary>Copies the columns the two rows share, but the audit ones.</summary>
    Private Shared Sub CopiarColumnas(ByVal origen As DataRow, ByVal destino As DataRow)
        For Each c As DataColumn In origen.Table.Columns
            If c.ColumnName.EndsWith("Audi") Then Continue For
            If destino.Table.Columns.Contains(c.ColumnName) Then destino(c.ColumnName) = origen(c)
        Next
    End Sub

End Class
