' Builds the SII cancellation (baja) message for received invoices and records the tax agency's
' answer to it. GetMensajeBajaFacturasRecibidas loads the chosen invoices, then builds a header
' from the first row and one record per row. Each record's key from GetIDSIIKeyBaja is mapped to
' its IDFactura in a Hashtable. TratarRespuestaBajaFRecibidas recomputes the same key for each
' response line to link it back to the invoice. Both steps write per-invoice problems into the
' LogProcess taken from the ServiceProvider, and the small serializable classes carry data between
' these tasks.
Option Compare Text


Imports Cyrinex.Expertis.Business.General

Imports Cyrinex.Expertis.Business.SII.FacturasRecibidas

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Public Class ProcInfoTipoDesglose
    Public PorTipoOperacion As Boolean
End Class

''' <summary>
''' Result of building the message: the cancellation payload plus the map from SII key to IDFactura;
''' UrlServicio and Log are not set by the constructor and stay empty until a caller fills them.
''' </summary>
<Serializable()> _
Public Class DataBajaFacturasRecibidasResult
    Public FrasBajas As BajaLRFacturasRecibidas
    ''' <summary>
    ''' The constructor overwrites this initial Hashtable with its argument, so the field can end up
    ''' Nothing if Nothing is passed.
    ''' </summary>
    Public FrasExpertis As Hashtable = New Hashtable()
    Public UrlServicio As String
    Public Log As Cyrinex.Expertis.Business.General.LogProcess

    Sub New(FrasBajas As BajaLRFacturasRecibidas, FrasExpertis As Hashtable)
        Me.FrasBajas = FrasBajas
        Me.FrasExpertis = FrasExpertis
    End Sub

End Class

<Serializable()> _
Public Class DataGetRegistrosBajaFacturasRecibidasResult
    Public FrasSII() As LRBajaRecibidasType
    Public FrasExpertis As Hashtable

    Sub New(FrasSII() As LRBajaRecibidasType, FrasExpertis As Hashtable)
        Me.FrasSII = FrasSII
        Me.FrasExpertis = FrasExpertis
    End Sub
End Class

''' <summary>
''' Input for handling the response; FrasEnviadas is looked up with GetIDSIIKeyBaja keys, so it must
''' be keyed the same way as the FrasExpertis map built when sending.
''' </summary>
<Serializable()> _
Public Class DataTratarRespuestaBajaFRecibidas
    Public IDSIIControlEnvio As Guid
    Public Result As RespuestaLRBajaFRecibidasType
    Public NombreFicheroRespuesta As String
    Public FrasEnviadas As Hashtable
    Sub New(IDSIIControlEnvio As Guid, NombreFicheroRespuesta As String, Result As RespuestaLRBajaFRecibidasType, FrasEnviadas As Hashtable)
        Me.IDSIIControlEnvio = IDSIIControlEnvio
        Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        Me.Result = Result
        Me.FrasEnviadas = FrasEnviadas
    End Sub
End Class

Public Class SII_BajaFacturasRecibidas


    ''' <summary>
    ''' Returns Nothing when no IDs are given, when the view returns no rows or when validation
    ''' fails; otherwise it returns the header plus records and the key-to-IDFactura map.
    ''' </summary>
    <Task()> Public Shared Function GetMensajeBajaFacturasRecibidas(data As DataBajaFactura, services As ServiceProvider) As DataBajaFacturasRecibidasResult
        If data Is Nothing OrElse data.IDFacturas Is Nothing OrElse data.IDFacturas.Count = 0 Then Exit Function
        Dim fil As Filter, FrasBajas As BajaLRFacturasRecibidas, FrasExpertis As Hashtable
        Dim LRBajaRecibidas As DataGetRegistrosBajaFacturasRecibidasResult
        Dim max As Integer = New SIIParametro().SIINumMaxRegistros()
        ' The whole batch is refused rather than split: with a maximum of 1000, a request for 1001
        ' IDs builds nothing.
        If data.IDFacturas.Count > max Then
            ApplicationService.GenerateError("No se pueden enviar más de {0} registros a la vez, deberá paginarlos.", Quoted(max))
        Else
            ' One FilterItem per ID joined with Or, so IDs 5 and 7 give IDFactura = 5 OR IDFactura
            ' = 7 against the cancellation view.
            fil = New Filter(FilterUnionOperator.Or)
            For Each idFactura As Integer In data.IDFacturas
                fil.Add(New FilterItem("IDFactura", idFactura))
            Next
            'llamada a dataengine para rellenar dtFacturas
            data.dtFacturas = New BE.DataEngine().Filter(FRAS_RECIBIDAS_VIEWS.BajaSII, fil)
            ' The loaded table is kept on data.dtFacturas, so the caller sees the same rows the
            ' message was built from.
            If Not data.dtFacturas Is Nothing AndAlso data.dtFacturas.Rows.Count > 0 Then
                If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarFacturasContabilizadas, data.dtFacturas, services) Then
                    If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarFacturasContabilizadas, data.dtFacturas, services) Then
                        FrasBajas = New BajaLRFacturasRecibidas()

                        FrasBajas.Cabecera = ProcessServer.ExecuteTask(Of DataTable, Cyrinex.Expertis.Business.SII.FacturasRecibidas.CabeceraSiiBaja)(AddressOf GetCabeceraBajaFacturasRecibidas, data.dtFacturas, services)

                        LRBajaRecibidas = ProcessServer.ExecuteTask(Of DataTable, DataGetRegistrosBajaFacturasRecibidasResult)(AddressOf GetRegistrosBajaFacturasRecibidas, data.dtFacturas, services)
                        ' If no records were returned, RegistroLRBajaRecibidas stays unset and the
                        ' map passed on is Nothing.
                        If Not LRBajaRecibidas Is Nothing Then
                            FrasBajas.RegistroLRBajaRecibidas = LRBajaRecibidas.FrasSII
                            FrasExpertis = LRBajaRecibidas.FrasExpertis
                        End If

                        Return New DataBajaFacturasRecibidasResult(FrasBajas, FrasExpertis)

                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns Nothing when header validation fails; otherwise it takes the generic header from row
    ''' 0 only and copies the version and holder into the cancellation header shape.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraBajaFacturasRecibidas(dtCabecera As DataTable, services As ServiceProvider) As Cyrinex.Expertis.Business.SII.FacturasRecibidas.CabeceraSiiBaja
        If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabecera, services) Then
            Dim cabeceraSii As Cyrinex.Expertis.Business.SII.SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, Cyrinex.Expertis.Business.SII.SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCabecera.Rows(0), services)

            Dim cabeceraSiiBaja As New Cyrinex.Expertis.Business.SII.FacturasRecibidas.CabeceraSiiBaja
            cabeceraSiiBaja.IDVersionSii = cabeceraSii.IDVersionSii
            Dim titularBF As New FacturasRecibidas.PersonaFisicaJuridicaESType
            titularBF.NIF = cabeceraSii.Titular.NIF
            titularBF.NombreRazon = cabeceraSii.Titular.NombreRazon
            ' The representative NIF is copied only when it is non-empty, so an empty value leaves
            ' the field unset instead of sending a blank.
            If Length(cabeceraSii.Titular.NIFRepresentante) > 0 Then titularBF.NIFRepresentante = cabeceraSii.Titular.NIFRepresentante
            cabeceraSiiBaja.Titular = titularBF


            Return cabeceraSiiBaja
        End If
    End Function

    ''' <summary>
    ''' Rows are turned into records one at a time, and a row that throws is logged and skipped, so
    ''' the returned array can be shorter than the table.
    ''' </summary>
    <Task()> Public Shared Function GetRegistrosBajaFacturasRecibidas(dtFacturas As DataTable, services As ServiceProvider) As DataGetRegistrosBajaFacturasRecibidasResult


        Dim lstRows As List(Of DataRow)
        ' Sorted by Ejercicio, then Periodo: rows (2023,2), (2022,4), (2023,1) become (2022,4),
        ' (2023,1), (2023,2).
        lstRows = (From c In dtFacturas Order By c("Ejercicio"), c("Periodo") Select c).ToList

        Dim LRBajaRecibidas() As LRBajaRecibidasType = New LRBajaRecibidasType() {}
        Dim FrasExpertis As Hashtable = New Hashtable
        For Each dr As DataRow In lstRows
            Try
                Dim LRBaja As New LRBajaRecibidasType

                LRBaja.PeriodoLiquidacion = ProcessServer.ExecuteTask(Of DataRow, RegistroSiiPeriodoLiquidacion)(AddressOf SII_FacturasRecibidasGeneral.GetRegistroPeriodoImpositivo, dr, services)

                LRBaja.IDFactura = ProcessServer.ExecuteTask(Of DataRow, IDFacturaRecibidaNombreBCType)(AddressOf GetIDFactura, dr, services)

                Dim key As String = ProcessServer.ExecuteTask(Of IDFacturaRecibidaNombreBCType, String)(AddressOf SII_FacturasRecibidasGeneral.GetIDSIIKeyBaja, LRBaja.IDFactura, services)
                ' If two rows produce the same key, the later row's IDFactura replaces the earlier
                ' one in the map, although both records stay in the array.
                FrasExpertis(key) = dr("IDFactura")

                ' Grows the array by one each time: an empty array (Length 0) becomes one slot at
                ' index 0, which the next line fills.
                ReDim Preserve LRBajaRecibidas(LRBajaRecibidas.Length)
                LRBajaRecibidas(LRBajaRecibidas.Length - 1) = LRBaja
            Catch ex As Exception
                Dim ce As New ClassErrors
                ce.MessageError = ParseFormatString(AdminData.GetMessageText("Se ha producido un error al enviar la Factura {0}, no se enviará:{1}{2}"), Quoted(dr("NFactura")), vbNewLine, ex.Message)
                Dim pr As LogProcess = services.GetService(Of LogProcess)
                ' Raising the upper bound to the old Count adds exactly one slot at the end for
                ' the new error.
                ReDim Preserve pr.Errors(pr.Errors.Count)
                pr.Errors(pr.Errors.Count - 1) = ce
            End Try
        Next

        Return New DataGetRegistrosBajaFacturasRecibidasResult(LRBajaRecibidas, FrasExpertis)
    End Function

    ''' <summary>
    ''' Builds the invoice identifier from the generic one, changing only the issuer part to the
    ''' received-invoice types; the issuer's name comes from the ContraparteNombreRazon column.
    ''' </summary>
    <Task()> Public Shared Function GetIDFactura(data As DataRow, services As ServiceProvider) As IDFacturaRecibidaNombreBCType
        Dim id As SIIAuxTypes.IDFacturaOtroID = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.IDFacturaOtroID)(AddressOf SIIAuxTypes.GetIDFacturaOtroID, data, services)
        Dim IDFacturaEmitida As New IDFacturaRecibidaNombreBCType
        Dim id_emisorfactura As New FacturasRecibidas.IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        ' A generic foreign ID has to be converted to this namespace's IDOtroType; any other
        ' issuer value is assigned unchanged.
        If TypeOf id.IDEmisorFactura Is SIIAuxTypes.IDOtroType Then
            id_emisorfactura.Item = ProcessServer.ExecuteTask(Of SIIAuxTypes.IDOtroType, FacturasRecibidas.IDOtroType)(AddressOf SII_FacturasRecibidasGeneral.ConvertirOtroID, id.IDEmisorFactura, services)
        Else
            id_emisorfactura.Item = id.IDEmisorFactura
        End If
        id_emisorfactura.NombreRazon = data("ContraparteNombreRazon")
        IDFacturaEmitida.IDEmisorFactura = id_emisorfactura
        IDFacturaEmitida.NumSerieFacturaEmisor = id.NumSerieFacturaEmisor
        IDFacturaEmitida.FechaExpedicionFacturaEmisor = id.FechaExpedicionFacturaEmisor
        Return IDFacturaEmitida
    End Function

    ''' <summary>
    ''' Returns Nothing when there is no response; otherwise it updates the send-control row, adds
    ''' one line row per response line and returns the shared LogProcess.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaBajaFRecibidas(data As DataTratarRespuestaBajaFRecibidas, services As ServiceProvider) As LogProcess
        If Not data.Result Is Nothing Then
            Dim result As RespuestaLRBajaFRecibidasType = data.Result
            Dim controlEnvio As DataTable = New SIIControlEnvio().SelOnPrimaryKey(data.IDSIIControlEnvio)
            ' If no control row is found for the ID, only the header update is skipped; the line
            ' rows are still added and saved.
            If controlEnvio.Rows.Count > 0 Then
                Dim dr As DataRow = controlEnvio.Rows(0)
                dr("FicheroRecibido") = data.NombreFicheroRespuesta
                dr("EstadoEnvio") = CInt(result.EstadoEnvio)
                If Length(result.CSV) > 0 Then dr("CSV") = result.CSV
            End If

            Dim controlEnvioLinea As DataTable = New SIIControlEnvioLinea().Filter(New FilterItem("IDSIIControlEnvio", data.IDSIIControlEnvio))
            Dim log As LogProcess = services.GetService(Of LogProcess)
            For Each respLinea As RespuestaRecibidaBajaType In result.RespuestaLinea
                Dim idFactura As IDFacturaRecibidaNombreBCType = respLinea.IDFactura

                Dim drLinea As DataRow = controlEnvioLinea.NewRow
                ' Each response line gets a new Guid, so running this again for the same response
                ' adds duplicate lines instead of updating them.
                drLinea("IDSIIControlEnvioLinea") = System.Guid.NewGuid
                drLinea("IDSIIControlEnvio") = data.IDSIIControlEnvio
                ' The IDEmisor column holds the ID text for a foreign issuer and the Item value
                ' itself otherwise.
                If TypeOf idFactura.IDEmisorFactura.Item Is IDOtroType Then
                    drLinea("IDEmisor") = CType(idFactura.IDEmisorFactura.Item, IDOtroType).ID
                Else
                    drLinea("IDEmisor") = idFactura.IDEmisorFactura.Item
                End If
                drLinea("NumSerieFacturaEmisor") = idFactura.NumSerieFacturaEmisor
                Dim fecha As Date = ProcessServer.ExecuteTask(Of String, Date)(AddressOf SIIGeneral.AplicarFormatoFechaOrigenSII, idFactura.FechaExpedicionFacturaEmisor, services)
                ' The date is written only when the conversion yields something other than
                ' Date.MinValue, so an unparsable date leaves the column empty.
                If Nz(fecha, Date.MinValue) <> Date.MinValue Then
                    drLinea("FechaFacturaExpedicionEmisor") = fecha
                End If
                drLinea("EstadoRegistro") = respLinea.EstadoRegistro
                ' Rejected or accepted-with-errors lines go to log Errors, correct lines go to
                ' CreatedElements, and any other state is only stored in the table.
                Select Case respLinea.EstadoRegistro
                    Case EstadoRegistroType.AceptadoConErrores, EstadoRegistroType.Incorrecto
                        Dim ceError As New ClassErrors(idFactura.NumSerieFacturaEmisor, respLinea.DescripcionErrorRegistro)
                        ReDim Preserve log.Errors(log.Errors.Count)
                        log.Errors(log.Errors.Count - 1) = ceError
                    Case EstadoRegistroType.Correcto
                        Dim ce As New CreateElement
                        ce.NElement = idFactura.NumSerieFacturaEmisor
                        ReDim Preserve log.CreatedElements(log.CreatedElements.Count)
                        log.CreatedElements(log.CreatedElements.Count - 1) = ce
                End Select
                If Length(respLinea.CSV) > 0 Then drLinea("CSV") = respLinea.CSV
                If Length(respLinea.CodigoErrorRegistro) > 0 Then drLinea("CodigoError") = respLinea.CodigoErrorRegistro
                If Length(respLinea.DescripcionErrorRegistro) > 0 Then drLinea("DescripcionError") = respLinea.DescripcionErrorRegistro

                ' Uses the same key function as when sending; a key missing from FrasEnviadas
                ' leaves IDFacturaCompra empty.
                Dim key As String = ProcessServer.ExecuteTask(Of IDFacturaRecibidaNombreBCType, String)(AddressOf SII_FacturasRecibidasGeneral.GetIDSIIKeyBaja, idFactura, services)
                If data.FrasEnviadas.ContainsKey(key) Then
                    drLinea("IDFacturaCompra") = data.FrasEnviadas(key)
                End If
                controlEnvioLinea.Rows.Add(drLinea)
            Next

            ' Both tables are saved inside one transaction, so the header update and the new lines
            ' are committed together.
            AdminData.BeginTx()
            BusinessHelper.UpdateTable(controlEnvio)
            BusinessHelper.UpdateTable(controlEnvioLinea)
            AdminData.CommitTx(True)
            Return log
        End If
    End Function


End Class


''' <summary>
''' Carries the result of a received-invoices query; the constructor sets only FrasRecibidas,
''' leaving UrlServicio and Log for the caller.
''' </summary>
<Serializable()> _
Public Class DataConsultaFacturasRecibidasResult
    Public FrasRecibidas As FacturasRecibidas.LRConsultaRecibidasType
    Public UrlServicio As String
    Public Log As Cyrinex.Expertis.Business.General.LogProcess

    Sub New(FrasRecibidas As FacturasRecibidas.LRConsultaRecibidasType)
        Me.FrasRecibidas = FrasRecibidas
    End Sub
End Class
