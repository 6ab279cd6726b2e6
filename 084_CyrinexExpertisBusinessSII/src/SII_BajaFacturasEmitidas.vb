Option Compare Text

''' <summary>
''' Cancellation (AnulacionLRFacturasEmitidas) of issued invoices already registered in the SII:
''' builds the message from the view FRAS_EMITIDAS_VIEWS.BajaSII and stores the agency's answer
''' in the sending control, as SII_BajaFacturasRecibidas does for received invoices.
''' </summary>
Public Class SII_BajaFacturasEmitidas

    <Task()> Public Shared Function PrepararMensajeBajaFacturasEmitidas(ByVal data As DataBajaFactura, ByVal services As ServiceProvider) As DataBajaFacturasEmitidasResult
        If data Is Nothing OrElse data.IDFacturas Is Nothing OrElse data.IDFacturas.Count = 0 Then Exit Function
        Dim max As Integer = New SIIParametro().SIINumMaxRegistros()
        If data.IDFacturas.Count > max Then
            ApplicationService.GenerateError("No se pueden enviar más de {0} registros a la vez, deberá paginarlos.", Quoted(max))
        Else
            Dim fil As New Filter(FilterUnionOperator.Or)
            For Each idFactura As Integer In data.IDFacturas
                fil.Add(New FilterItem("IDFactura", idFactura))
            Next
            data.dtFacturas = New BE.DataEngine().Filter(FRAS_EMITIDAS_VIEWS.BajaSII, fil)
            If Not data.dtFacturas Is Nothing AndAlso data.dtFacturas.Rows.Count > 0 Then
                If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarFacturasContabilizadas, data.dtFacturas, services) Then
                    Dim FrasBajas As New FacturasEmitidas.BajaLRFacturasEmitidas
                    FrasBajas.Cabecera = ProcessServer.ExecuteTask(Of DataTable, FacturasEmitidas.CabeceraSiiBaja)(AddressOf GetCabeceraBajaFacturasEmitidas, data.dtFacturas, services)
                    Dim FrasExpertis As Hashtable
                    Dim LRBajas As DataGetRegistrosBajaFacturasEmitidasResult = ProcessServer.ExecuteTask(Of DataTable, DataGetRegistrosBajaFacturasEmitidasResult)(AddressOf GetRegistrosBajaFacturasEmitidas, data.dtFacturas, services)
                    If Not LRBajas Is Nothing Then
                        FrasBajas.RegistroLRBajaExpedidas = LRBajas.FrasSII
                        FrasExpertis = LRBajas.FrasExpertis
                    End If
                    Return New DataBajaFacturasEmitidasResult(FrasBajas, FrasExpertis)
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Header of the cancellation: the holder of the first row (as in the received invoices).
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraBajaFacturasEmitidas(ByVal dtCabecera As DataTable, ByVal services As ServiceProvider) As FacturasEmitidas.CabeceraSiiBaja
        If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabecera, services) Then
            Dim cabeceraSii As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCabecera.Rows(0), services)
            Dim cabeceraSiiBaja As New FacturasEmitidas.CabeceraSiiBaja
            cabeceraSiiBaja.IDVersionSii = cabeceraSii.IDVersionSii
            Dim titular As New FacturasEmitidas.PersonaFisicaJuridicaESType
            titular.NIF = cabeceraSii.Titular.NIF
            titular.NombreRazon = cabeceraSii.Titular.NombreRazon
            If Length(cabeceraSii.Titular.NIFRepresentante) > 0 Then titular.NIFRepresentante = cabeceraSii.Titular.NIFRepresentante
            cabeceraSiiBaja.Titular = titular
            Return cabeceraSiiBaja
        End If
    End Function

    <Task()> Public Shared Function GetRegistrosBajaFacturasEmitidas(ByVal dtFacturas As DataTable, ByVal services As ServiceProvider) As DataGetRegistrosBajaFacturasEmitidasResult
        Dim lstRows As List(Of DataRow) = (From c In dtFacturas Order By c("Ejercicio"), c("Periodo") Select c).ToList
        Dim LRBajas() As FacturasEmitidas.LRBajaExpedidasType = New FacturasEmitidas.LRBajaExpedidasType() {}
        Dim FrasExpertis As New Hashtable
        For Each dr As DataRow In lstRows
            Try
                Dim LRBaja As New FacturasEmitidas.LRBajaExpedidasType
                LRBaja.PeriodoLiquidacion = ProcessServer.ExecuteTask(Of DataRow, FacturasEmitidas.RegistroSiiPeriodoLiquidacion)(AddressOf SII_FacturasEmitidasGeneral.GetRegistroPeriodoImpositivo, dr, services)
                LRBaja.IDFactura = ProcessServer.ExecuteTask(Of DataRow, FacturasEmitidas.IDFacturaExpedidaBCType)(AddressOf GetIDFactura, dr, services)
                Dim key As String = ProcessServer.ExecuteTask(Of FacturasEmitidas.IDFacturaExpedidaBCType, String)(AddressOf SII_FacturasEmitidasGeneral.GetIDSIIKeyBaja, LRBaja.IDFactura, services)
                FrasExpertis(key) = dr("IDFactura")
                ReDim Preserve LRBajas(LRBajas.Length)
                LRBajas(LRBajas.Length - 1) = LRBaja
            Catch ex As Exception
                Dim ce As New ClassErrors
                ce.MessageError = ParseFormatString(AdminData.GetMessageText("Se ha producido un error al enviar la Factura {0}, no se enviará:{1}{2}"), Quoted(dr("NFactura")), vbNewLine, ex.Message)
                Dim pr As LogProcess = services.GetService(Of LogProcess)()
                ReDim Preserve pr.Errors(pr.Errors.Count)
                pr.Errors(pr.Errors.Count - 1) = ce
            End Try
        Next
        Return New DataGetRegistrosBajaFacturasEmitidasResult(LRBajas, FrasExpertis)
    End Function

    ''' <summary>
    ''' Identification of the cancelled invoice: issuer NIF, number and issue date.
    ''' </summary>
    <Task()> Public Shared Function GetIDFactura(ByVal data As DataRow, ByVal services As ServiceProvider) As FacturasEmitidas.IDFacturaExpedidaBCType
        Dim aux As SIIAuxTypes.IDFacturaNIF = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.IDFacturaNIF)(AddressOf SIIAuxTypes.GetIDFacturaNIF, data, services)
        Dim id As New FacturasEmitidas.IDFacturaExpedidaBCType
        Dim emisor As New FacturasEmitidas.IDFacturaExpedidaBCTypeIDEmisorFactura
        emisor.NIF = aux.IDEmisorFactura
        id.IDEmisorFactura = emisor
        id.NumSerieFacturaEmisor = aux.NumSerieFacturaEmisor
        id.FechaExpedicionFacturaEmisor = aux.FechaExpedicionFacturaEmisor
        Return id
    End Function

    ''' <summary>
    ''' Stores the answer: the state of the sending, one control line per answer line (tied to
    ''' the sale invoice through the key of what was sent); errors and accepted records go to the
    ''' log.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaBajaFEmitidas(ByVal data As DataTratarRespuestaBajaFEmitidas, ByVal services As ServiceProvider) As LogProcess
        If Not data.Result Is Nothing Then
            Dim result As FacturasEmitidas.RespuestaLRBajaFEmitidasType = data.Result
            Dim controlEnvio As DataTable = New SIIControlEnvio().SelOnPrimaryKey(data.IDSIIControlEnvio)
            If controlEnvio.Rows.Count > 0 Then
                Dim dr As DataRow = controlEnvio.Rows(0)
                dr("FicheroRecibido") = data.NombreFicheroRespuesta
                dr("EstadoEnvio") = CInt(result.EstadoEnvio)
                If Length(result.CSV) > 0 Then dr("CSV") = result.CSV
            End If
            Dim controlEnvioLinea As DataTable = New SIIControlEnvioLinea().Filter(New FilterItem("IDSIIControlEnvio", data.IDSIIControlEnvio))
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            If Not result.RespuestaLinea Is Nothing Then
                For Each respLinea As FacturasEmitidas.RespuestaExpedidaBajaType In result.RespuestaLinea
                    Dim idFactura As FacturasEmitidas.IDFacturaExpedidaType = respLinea.IDFactura
                    Dim drLinea As DataRow = controlEnvioLinea.NewRow
                    drLinea("IDSIIControlEnvioLinea") = System.Guid.NewGuid
                    drLinea("IDSIIControlEnvio") = data.IDSIIControlEnvio
                    drLinea("IDEmisor") = idFactura.IDEmisorFactura.NIF
                    drLinea("NumSerieFacturaEmisor") = idFactura.NumSerieFacturaEmisor
                    Dim fecha As Date = ProcessServer.ExecuteTask(Of String, Date)(AddressOf SIIGeneral.AplicarFormatoFechaOrigenSII, idFactura.FechaExpedicionFacturaEmisor, services)
                    If Nz(fecha, Date.MinValue) <> Date.MinValue Then drLinea("FechaFacturaExpedicionEmisor") = fecha
                    drLinea("EstadoRegistro") = respLinea.EstadoRegistro
                    Select Case respLinea.EstadoRegistro
                        Case FacturasEmitidas.EstadoRegistroType.AceptadoConErrores, FacturasEmitidas.EstadoRegistroType.Incorrecto
                            Dim ceError As New ClassErrors(idFactura.NumSerieFacturaEmisor, respLinea.DescripcionErrorRegistro)
                            ReDim Preserve log.Errors(log.Errors.Count)
                            log.Errors(log.Errors.Count - 1) = ceError
                        Case FacturasEmitidas.EstadoRegistroType.Correcto
                            Dim ce As New CreateElement
                            ce.NElement = idFactura.NumSerieFacturaEmisor
                            ReDim Preserve log.CreatedElements(log.CreatedElements.Count)
                            log.CreatedElements(log.CreatedElements.Count - 1) = ce
                    End Select
                    If Length(respLinea.CSV) > 0 Then drLinea("CSV") = respLinea.CSV
                    If Length(respLinea.CodigoErrorRegistro) > 0 Then drLinea("CodigoError") = respLinea.CodigoErrorRegistro
                    If Length(respLinea.DescripcionErrorRegistro) > 0 Then drLinea("DescripcionError") = respLinea.DescripcionErrorRegistro
                    Dim idBaja As New FacturasEmitidas.IDFacturaExpedidaBCType
                    idBaja.IDEmisorFactura = New FacturasEmitidas.IDFacturaExpedidaBCTypeIDEmisorFactura
                    idBaja.IDEmisorFactura.NIF = idFactura.IDEmisorFactura.NIF
                    idBaja.NumSerieFacturaEmisor = idFactura.NumSerieFacturaEmisor
                    idBaja.FechaExpedicionFacturaEmisor = idFactura.FechaExpedicionFacturaEmisor
                    Dim key As String = ProcessServer.ExecuteTask(Of FacturasEmitidas.IDFacturaExpedidaBCType, String)(AddressOf SII_FacturasEmitidasGeneral.GetIDSIIKeyBaja, idBaja, services)
                    If Not data.FrasEnviadas Is Nothing AndAlso data.FrasEnviadas.ContainsKey(key) Then
                        drLinea("IDFacturaVenta") = data.FrasEnviadas(key)
                    End If
                    controlEnvioLinea.Rows.Add(drLinea)
                Next
            End If
            AdminData.BeginTx()
            BusinessHelper.UpdateTable(controlEnvio)
            BusinessHelper.UpdateTable(controlEnvioLinea)
            AdminData.CommitTx(True)
            Return log
        End If
    End Function

End Class
