' Handles the AEAT change-of-destination reply for intra-community excise documents (DAA): it
' finds the DAA named by the reply's ARC and rewrites its carrier, destination, delivery place and
' transport details. ProcesarXMLFicheroAEAT_IE813Rc reads an inbox file that is already stored,
' deserializes it and passes it to TratarFicheroAEAT_IE813Rc through
' DataTratarFicheroAEAT_IE813Rc, without storing the file again. TratarFicheroAEAT_IE813Rc reports
' through the inbox row: it clears DescError, writes a message there for each rejection, and sets
' EstadoSolicitud to GuardadoExpertis only inside the committed DAA update. GetUrlService resolves
' the service endpoint from settings and uses the test endpoint in test mode.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class EMCSIE813RcVX_CambioLugarEntrega_Intra

    ''' <summary>
    ''' Concatenating String.Empty turns an unset setting into a String, so Length can test it. In
    ''' test mode the test endpoint replaces the normal one, and an empty value raises the test-mode
    ''' error first.
    ''' </summary>
    <Task()> Public Shared Function GetUrlService(ByVal data As Object, ByVal services As ServiceProvider) As String
        Dim strRuta As String = EMCSSettings.Ie813RcVX & String.Empty
        If EMCSSettings.ModoPruebas Then
            strRuta = EMCSSettings.Ie813RcVXPruebas & String.Empty
            If Length(strRuta) = 0 Then
                ApplicationService.GenerateError("El Servicio EMCS Cambio Destino no está configurado correctamente. Modo Pruebas.")
            End If
        End If
        If Length(strRuta) = 0 Then
            ApplicationService.GenerateError("El Servicio EMCS Cambio Destino no está configurado correctamente.")
        End If
        Return strRuta
    End Function

    ''' <summary>
    ''' Reprocesses an inbox entry whose reply file is already on disk. A missing row, or any state
    ''' other than RecibidoDeAEAT, raises an error. An empty file path returns without doing
    ''' anything.
    ''' </summary>
    <Task()> Public Shared Sub ProcesarXMLFicheroAEAT_IE813Rc(ByVal IDBandejaEntrada As Guid, ByVal services As ServiceProvider)
        Dim bb As New EMCSBandejaEntrada
        Dim dtBb As DataTable = bb.SelOnPrimaryKey(IDBandejaEntrada)
        ' Recepción sólo está permitido para el estado "Recibido desde la AEAT"
        If dtBb.Rows.Count > 0 AndAlso dtBb.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.RecibidoDeAEAT Then
            Dim strFichero As String = dtBb.Rows(0)("FicheroRecepcion")
            If Length(strFichero) > 0 Then
                Dim xml As New System.Xml.Serialization.XmlSerializer(GetType(IE813Rc_CambioLugarEntrega_Intra.CD813AType))
                ' The stream is closed in the Finally block, so the file is released even when
                ' deserialization throws.
                Dim file As New System.IO.FileStream(strFichero, System.IO.FileMode.Open)
                Dim Resp As IE813Rc_CambioLugarEntrega_Intra.CD813AType
                Try
                    Resp = xml.Deserialize(file)
                Finally
                    file.Close()
                End Try
                If Not Resp Is Nothing Then
                    ' GuardarFichero is False because this file came from the inbox's
                    ' FicheroRecepcion and is already stored.
                    Dim Data As New DataTratarFicheroAEAT_IE813Rc(CType(dtBb.Rows(0)("IDEMCSBandejaEntrada"), Guid), Resp, False)
                    ProcessServer.ExecuteTask(Of DataTratarFicheroAEAT_IE813Rc)(AddressOf TratarFicheroAEAT_IE813Rc, Data, services)
                End If
            End If
        Else
            ApplicationService.GenerateError("El Fichero indicado no ha sido recibido desde la AEAT.")
        End If
    End Sub

    ''' <summary>
    ''' Applies one parsed reply to the DAA and inbox row identified by data.IDBandejaEntrada.
    ''' Rejections do not throw; they are written to the inbox DescError column and saved.
    ''' Exceptions are thrown only from the transactional update near the end.
    ''' </summary>
    <Task()> Public Shared Sub TratarFicheroAEAT_IE813Rc(ByVal data As DataTratarFicheroAEAT_IE813Rc, ByVal services As ServiceProvider)
        ' An incomplete message, or a missing container, ends processing silently without touching
        ' the inbox.
        If (data Is Nothing OrElse data.Resp Is Nothing OrElse data.Resp.Header Is Nothing OrElse data.Resp.Body Is Nothing OrElse data.Resp.Body.ChangeOfDestination Is Nothing) Then Exit Sub
        Dim strCodigoArc As String
        Dim biEMCSBandejaEntrada As New EMCSBandejaEntrada
        Dim dtBb As DataTable = biEMCSBandejaEntrada.SelOnPrimaryKey(data.IDBandejaEntrada)
        If dtBb.Rows.Count = 0 Then Exit Sub
        ' Any error left by an earlier attempt is cleared, so a successful run leaves DescError
        ' empty.
        dtBb.Rows(0)("DescError") = DBNull.Value
        'Grabamos la respuesta de la AEAT
        If data.GuardarFichero Then
            ' Stores the raw reply as a change-of-delivery-place collection file. The path it
            ' returns becomes FicheroRecepcion, which ProcesarXMLFicheroAEAT_IE813Rc later reads
            ' back.
            Dim gf As New EMCSGeneral.DataGrabarFichero(data.Resp, enumEMCSGrabarAduanetTipoFichero.RecogidaCambioLugarEntregaDAAIntra, True, dtBb.Rows(0)("FicheroEnvioProcesado"), False)
            Dim rGr As EMCSGeneral.DataGrabarFicheroResult = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, gf, services)

            dtBb.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.RecibidoDeAEAT
            dtBb.Rows(0)("FicheroRecepcion") = rGr.RutaFicheroProcesado

            ' The inbox row is saved before the DAA lookup, so the stored file and the
            ' RecibidoDeAEAT state persist even if every later step rejects the message.
            BusinessHelper.UpdateTable(dtBb)
        End If

        'Buscamos el Daa
        strCodigoArc = data.Resp.Body.ChangeOfDestination.UpdateEaad.AadReferenceCode
        If Length(strCodigoArc) = 0 Then
            dtBb.Rows(0)("DescError") = ParseFormatString("No se ha indicado un ARC en el documento.")
            BusinessHelper.UpdateTable(dtBb)
        Else
            ' Only an intra-community DAA flagged as a reception document can match the ARC. Only
            ' the first matching row is used.
            Dim fDAA As New Filter
            fDAA.Add(New FilterItem("AadReferenceCode", strCodigoArc))
            fDAA.Add(New FilterItem("TipoEnvioDAA", BdgDAACabecera.enumTipoEnvioDAA.EMCSIntracomunitario))
            fDAA.Add(New FilterItem("DaaRecepcion", True))
            Dim dtDaaCabecera = New BdgDAACabecera().Filter(fDAA)

            If dtDaaCabecera.Rows.Count > 0 Then
                ' Si se está tratando por la Bandeja de Entrada el DAA ya existe, mostramos error
                If dtDaaCabecera.Rows(0)("TipoEnvioDAA") = BdgDAACabecera.enumTipoEnvioDAA.EMCSInterno Then
                    dtBb.Rows(0)("DescError") = ParseFormatString("El DAA con el ARC {0} ya existe en el sistema, con Tipo de Envío Interno.", Quoted(strCodigoArc))
                    BusinessHelper.UpdateTable(dtBb)
                    Exit Sub
                Else
                    'Si ya existe el DAA, pero no corresponde con el mensaje recibido, mostramos error
                    If data.Resp.Body.ChangeOfDestination.UpdateEaad Is Nothing OrElse dtDaaCabecera.Rows(0)("ArcSecuencia") + 1 <> data.Resp.Body.ChangeOfDestination.UpdateEaad.SequenceNumber Then
                        dtBb.Rows(0)("DescError") = ParseFormatString("El DAA con el ARC {0} ya existe en el sistema.", Quoted(strCodigoArc))
                        BusinessHelper.UpdateTable(dtBb)
                        Exit Sub
                    End If
                End If

                ' Guardamos ultimo mensaje recibido RC
                dtDaaCabecera.Rows(0)("UltimoMessageIdentifierRcCambioDest") = data.Resp.Header.MessageIdentifier
                ' Only the file name is kept, not its directory.
                dtDaaCabecera.Rows(0)("UltimoFicheroEnviadoRcCambioDest") = System.IO.Path.GetFileName(dtBb.Rows(0)("FicheroRecepcion"))
                ' Fecha y Hora de Validación
                dtDaaCabecera.Rows(0)("DateAndTimeOfValidationOfCambioDestRc") = data.Resp.Body.ChangeOfDestination.Attributes.DateAndTimeOfValidationOfChangeOfDestination
                ' Datos Nuevo Transportista
                Dim newTransportista = data.Resp.Body.ChangeOfDestination.NewTransporterTrader
                If Not newTransportista Is Nothing Then
                    dtDaaCabecera.Rows(0)("NIFTransportista") = newTransportista.VatNumber
                    dtDaaCabecera.Rows(0)("Transportista") = newTransportista.TraderName
                    dtDaaCabecera.Rows(0)("DireccionTransportista") = newTransportista.StreetName
                    ' A street number is appended only when it is positive. For example, street
                    ' "Mayor" with number 12 becomes "Mayor, 12", while number 0 leaves just
                    ' "Mayor".
                    If newTransportista.StreetNumber > 0 Then
                        dtDaaCabecera.Rows(0)("DireccionTransportista") += ", " & newTransportista.StreetNumber
                    End If
                    dtDaaCabecera.Rows(0)("CodigoPostalTransportista") = newTransportista.Postcode
                    dtDaaCabecera.Rows(0)("PoblacionTransportista") = newTransportista.City
                End If
                ' Update Eaad
                dtDaaCabecera.Rows(0)("ArcSecuencia") = data.Resp.Body.ChangeOfDestination.UpdateEaad.SequenceNumber
                dtDaaCabecera.Rows(0)("DuracionTransporte") = data.Resp.Body.ChangeOfDestination.UpdateEaad.JourneyTime
                dtDaaCabecera.Rows(0)("IDModoTransporte") = data.Resp.Body.ChangeOfDestination.UpdateEaad.TransportModeCode
                ' Changed Destination
                Dim cDestination = data.Resp.Body.ChangeOfDestination.ChangedDestination
                If Not cDestination Is Nothing Then
                    dtDaaCabecera.Rows(0)("CodigoTipoDestino") = cDestination.DestinationTypeCode
                    If Not cDestination.NewConsigneeTrader Is Nothing Then
                        dtDaaCabecera.Rows(0)("SYNOLORDestinatario") = cDestination.NewConsigneeTrader.Traderid
                        dtDaaCabecera.Rows(0)("Destinatario") = cDestination.NewConsigneeTrader.TraderName
                        dtDaaCabecera.Rows(0)("DireccionDestinatario") = cDestination.NewConsigneeTrader.StreetName
                        If cDestination.NewConsigneeTrader.StreetNumber > 0 Then
                            dtDaaCabecera.Rows(0)("DireccionDestinatario") += ", " & cDestination.NewConsigneeTrader.StreetNumber
                        End If
                        dtDaaCabecera.Rows(0)("CodPostalDestinatario") = cDestination.NewConsigneeTrader.Postcode
                        dtDaaCabecera.Rows(0)("PoblacionDestinatario") = cDestination.NewConsigneeTrader.City
                    End If
                    If Not cDestination.DeliveryPlaceTrader Is Nothing Then
                        dtDaaCabecera.Rows(0)("IDCAELugarEntrega") = cDestination.DeliveryPlaceTrader.Traderid
                        dtDaaCabecera.Rows(0)("RazonSocialLugarEntrega") = cDestination.DeliveryPlaceTrader.TraderName
                        dtDaaCabecera.Rows(0)("DireccionLugarEntrega") = cDestination.DeliveryPlaceTrader.StreetName
                        If cDestination.DeliveryPlaceTrader.StreetNumber > 0 Then
                            dtDaaCabecera.Rows(0)("DireccionLugarEntrega") += ", " & cDestination.DeliveryPlaceTrader.StreetNumber
                        End If
                        dtDaaCabecera.Rows(0)("CodPostalLugarEntrega") = cDestination.DeliveryPlaceTrader.Postcode
                        dtDaaCabecera.Rows(0)("PoblacionLugarEntrega") = cDestination.DeliveryPlaceTrader.City
                    End If
                End If

                ' The DAA key links the new transport rows and the inbox row to this DAA.
                Dim guidIDDaa As Guid = dtDaaCabecera.Rows(0)("IDDAA")
                Dim TransportDetails = data.Resp.Body.ChangeOfDestination.TransportDetails
                ' DETALLE TRANSPORTE
                Dim biDaaDetalleTransporte As New BdgDAADetalleTransporte
                ' New transport rows are built in memory before the transaction starts. Each
                ' TransportDetails entry becomes one row, and optional complementary and seal
                ' texts are filled only when present.
                Dim dtDaaDetalleTransporte As DataTable = biDaaDetalleTransporte.AddNew

                If Not TransportDetails Is Nothing AndAlso TransportDetails.Count > 0 Then
                    For Each rowDetalle As IE813Rc_CambioLugarEntrega_Intra.TransportDetailsType In TransportDetails
                        Dim pDaa As New DataDaaDetalleTransporte
                        pDaa.IDDaa = guidIDDaa
                        pDaa.UnidadTransporte = rowDetalle.TransportUnitCode
                        pDaa.IdentidadUnidadTransporte = rowDetalle.IdentityOfTransportUnits
                        pDaa.IdentidadPrecintoComercial = rowDetalle.CommercialSealIdentification
                        If Not rowDetalle.ComplementaryInformation Is Nothing Then
                            pDaa.DescComplementaria = rowDetalle.ComplementaryInformation.Value
                        End If
                        If Not rowDetalle.SealInformation Is Nothing Then
                            pDaa.DescPrecintoComercial = rowDetalle.SealInformation.Value
                        End If

                        dtDaaDetalleTransporte.Rows.Add(pDaa)
                    Next
                End If

                ' The header update, the replacement of transport detail, and the inbox update
                ' commit together. Any exception rolls them all back and is rethrown, which leaves
                ' the inbox without GuardadoExpertis.
                Try
                    AdminData.BeginTx()
                    ' *** Actualizamos y grabamos
                    ' Actualizar DAA + Detalle Transporte
                    BusinessHelper.UpdateTable(dtDaaCabecera)
                    Dim fDetalleTransporte As New Filter
                    fDetalleTransporte.Add(New FilterItem("IDDAA", guidIDDaa))
                    Dim dtActual = biDaaDetalleTransporte.Filter(fDetalleTransporte)
                    ' Existing transport rows for the DAA are deleted rather than merged. When the
                    ' reply has no TransportDetails, the DAA is left with no transport detail at
                    ' all.
                    biDaaDetalleTransporte.Delete(dtActual)
                    If Not dtDaaDetalleTransporte Is Nothing Then
                        biDaaDetalleTransporte.Update(dtDaaDetalleTransporte)
                    End If

                    'Actualizamos la bandeja estado procesado
                    dtBb.Rows(0)("IDDAA") = guidIDDaa
                    ' GuardadoExpertis marks the entry as processed. The received file is also
                    ' recorded as the processed file.
                    dtBb.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.GuardadoExpertis
                    dtBb.Rows(0)("FicheroRecepcionProcesado") = dtBb.Rows(0)("FicheroRecepcion")
                    ' The shipper and consignee SYNOLOR values are copied from the updated DAA
                    ' header, so the consignee reflects a NewConsigneeTrader from this reply.
                    dtBb.Rows(0)("SYNOLORDestinatario") = dtDaaCabecera.Rows(0)("SYNOLORDestinatario")
                    dtBb.Rows(0)("SYNOLORExpedidor") = dtDaaCabecera.Rows(0)("SYNOLORExpedidor")
                    ' Intento buscar obtener el Proveedor y la Dirección
                    Dim spService As ProcInfoSYNOLORGetProveedor = services.GetService(Of ProcInfoSYNOLORGetProveedor)()
                    ' Supplier and address are copied only when the service's SYNOLOR equals this
                    ' DAA's shipper SYNOLOR, and only when they are set.
                    If spService.SYNOLOR = dtDaaCabecera.Rows(0)("SYNOLORExpedidor") Then
                        If Length(spService.IDProveedor) > 0 Then
                            dtBb.Rows(0)("IDProveedor") = spService.IDProveedor
                        End If
                        If spService.IDDireccion > 0 Then
                            dtBb.Rows(0)("IDDireccion") = spService.IDDireccion
                        End If
                    End If
                    BusinessHelper.UpdateTable(dtBb)

                    AdminData.CommitTx(True)
                Catch ex As Exception
                    AdminData.RollBackTx()
                    Throw ex
                End Try
            Else
                dtBb.Rows(0)("DescError") = ParseFormatString("No se ha encontrado un DAA con el ARC {0} en el sistema.", Quoted(strCodigoArc))
                BusinessHelper.UpdateTable(dtBb)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Carries the inbox entry key, the parsed reply, and whether TratarFicheroAEAT_IE813Rc must
    ''' first store the reply as a file. It is Serializable so that ProcessServer.ExecuteTask can
    ''' take it as task input.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarFicheroAEAT_IE813Rc
        Public IDBandejaEntrada As Guid
        Public Resp As IE813Rc_CambioLugarEntrega_Intra.CD813AType
        Public GuardarFichero As Boolean
        ''' <summary>
        ''' GuardarFichero defaults to True, meaning the reply is stored unless the caller passes
        ''' False, as ProcesarXMLFicheroAEAT_IE813Rc does for a file already on disk.
        ''' </summary>
        Public Sub New(ByVal IDBandejaEntrada As Guid, ByVal Resp As IE813Rc_CambioLugarEntrega_Intra.CD813AType, Optional ByVal GuardarFichero As Boolean = True)
            Me.IDBandejaEntrada = IDBandejaEntrada
            Me.Resp = Resp
            Me.GuardarFichero = GuardarFichero
        End Sub
    End Class

End Class
