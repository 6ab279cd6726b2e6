' Builds the outgoing IE813 change-of-destination message for an intra-community DAA and processes
' AEAT's reply to it. On the send side, PrepararMensajeEnvioCambioDestinoDAAIntracomunitario loads
' the view rows for one DAA and validates them. It then assembles a CD813AType root, header and
' body through chained tasks that all share one DataProcesoEnvioCambioDestinoDAA wrapping that
' table and read only its first row. On the reply side, TratarFicheroAEAT_IE813 optionally saves
' the received file, then either records the functional errors of a CD704AType in the DAA control
' table or validates a CD813AType1 acceptance and updates the DAA header inside a transaction.
' GetUrlService supplies the endpoint, switching to the test URL when test mode is configured.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.EMCS.IE813_DAA_CambioDest_Intra
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.DAL.AdminData
Imports Cyrinex.Expertis.Engine

''' <summary>
''' Public methods are marked &lt;Task()&gt; and are run through ProcessServer.ExecuteTask with a
''' data object and a ServiceProvider, so the builders here compose by invoking one another as tasks
''' rather than by direct calls.
''' </summary>
Public Class EMCSIE813VX_CambioDest_Intra


    ''' <summary>
    ''' Returns the configured IE813 endpoint; in test mode the production value read first is
    ''' replaced by the test one, so only the URL of the active mode ends up being checked.
    ''' </summary>
    <Task()> Public Shared Function GetUrlService(ByVal data As Object, ByVal services As ServiceProvider) As String

        ' Appending String.Empty turns a Nothing setting into an empty string, so the Length
        ' checks below always compare a real string.
        Dim strURL As String = EMCSSettings.Ie813VX & String.Empty

        If CBool(EMCSSettings.ModoPruebas) Then
            strURL = EMCSSettings.Ie813VXPruebas & String.Empty
            ' A missing test URL gets its own message naming test mode; the general check after it
            ' also sees the same empty value.
            If Length(strURL) = 0 Then
                ApplicationService.GenerateError("El Servicio EMCS Cambio Destino no está configurado correctamente. Modo Pruebas.")
            End If
        End If
        If Length(strURL) = 0 Then
            ApplicationService.GenerateError("El Servicio EMCS Cambio Destino no está configurado correctamente.")
        End If

        Return strURL
    End Function
    ' *******************************************************************************************************************************************************
    'PREPARACION DEL FICHERO DE ENVIO IE813 A LA AEAT
    ' *******************************************************************************************************************************************************

    <Task()> Public Shared Function PrepararMensajeEnvioCambioDestinoDAAIntracomunitario(ByVal IDDAA As Guid, ByVal services As ServiceProvider) As CD813AType
        ' Stays Nothing when validation fails; root, header and body are only assigned on the
        ' valid path.
        Dim Types As IE813_DAA_CambioDest_Intra.CD813AType

        ' Every node builder below reads only Rows(0) of this table, so the view must return at
        ' least one row for this IDDAA.
        Dim dtDAA As DataTable = New DataEngine().Filter(CAMBIODESTINO_DAA_INTRACOMUNITARIO_VIEWS.CambioDestino, New FilterItem("IDDAA", IDDAA), Nothing, Nothing, False, False)
        ' The EMCSGeneral validation decides whether any message is built; on False the caller
        ' receives Nothing rather than a partially filled message.
        If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf EMCSGeneral.ValidarDatosCambioDestinoDAAIntracomunitario, dtDAA, services) Then
            ' One wrapper instance is handed to all builders so they see the same table, and the
            ' root must be built first because Header and Body are set on the object it returns.
            Dim data As New DataProcesoEnvioCambioDestinoDAA(dtDAA)
            ' CONSTUYE LA LLAMADA
            'ENVIO 813 UNIDAD RAIZ
            Types = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, CD813AType)(AddressOf EnvioCambioDestinoDAANodoRaiz, data, services)

            ' ENVIO 813 CABECERA 
            Types.Header = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, HeaderType)(AddressOf EnvioCambioDestinoDAACab, data, services)

            'ENVIO 813 CUERPO
            Types.Body = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, BodyType)(AddressOf EnvioCambioDestinoDAACuerpo, data, services)
            Return Types
        Else
            ' Si van mal los datos introducidos
            Return Nothing
        End If
    End Function

#Region " Nodos Tipo "

    ''' <summary>
    ''' Carries the DAA view table as the single data argument that each task receives; the builders
    ''' in this class only read from it.
    ''' </summary>
    <Serializable()> Public Class DataProcesoEnvioCambioDestinoDAA
        Public dtDAA As DataTable
        Sub New(ByVal dtDAA As DataTable)
            Me.dtDAA = dtDAA
        End Sub
    End Class

#End Region

#Region " Nodo Unidad Raiz "
    ''' <summary>
    ''' Only the Test attribute is set on the root, and only when the row's TestEMCS flag is true;
    ''' otherwise it keeps its default.
    ''' </summary>
    <Task()> Public Shared Function EnvioCambioDestinoDAANodoRaiz(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As CD813AType
        Dim objCambioDest As New CD813AType

        If CBool(data.dtDAA.Rows(0).Item("TestEMCS")) Then objCambioDest.Test = EMCSSettings.IndicadorModoTest

        Return objCambioDest
    End Function
#End Region

#Region " Nodo Cabecera "
    <Task()> Public Shared Function EnvioCambioDestinoDAACab(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As HeaderType
        ' CONSTRUYE LA CABECERA DE  ENVIO
        ' NODO CABECERA
        Dim CabEnvio As New HeaderType()
        ' Sender fields come straight from the view row, while the recipient is a fixed setting
        ' that is the same for every DAA.
        CabEnvio.MessageSender = data.dtDAA.Rows(0).Item("MessageSender")
        CabEnvio.NombreSender = data.dtDAA.Rows(0).Item("NombreSender")
        CabEnvio.MessageRecipient = EMCSSettings.ReceptorMensajeNDEA
        ' The CType conversion needs a non-null DateOfPreparation; a DBNull value here raises an
        ' InvalidCastException.
        CabEnvio.DateOfPreparation = CType(data.dtDAA.Rows(0).Item("DateOfPreparation"), Date)
        ' TimeOfPreparation is optional and stays unset when the column is empty.
        If Length(data.dtDAA.Rows(0).Item("TimeOfPreparation")) > 0 Then CabEnvio.TimeOfPreparation = data.dtDAA.Rows(0).Item("TimeOfPreparation")
        CabEnvio.MessageIdentifier = data.dtDAA.Rows(0).Item("MessageIdentifier")
        Return CabEnvio
    End Function
#End Region

#Region " Nodo Cuerpo "
    ''' <summary>
    ''' Fills ChangeOfDestination from five sub-builders run on the same data; the trader,
    ''' transport-detail and customs-office builders can return Nothing, which leaves those optional
    ''' elements out of the body.
    ''' </summary>
    <Task()> Public Shared Function EnvioCambioDestinoDAACuerpo(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As BodyType
        Dim typCuerpo As New BodyType
        Dim typCambioDestino As New ChangeOfDestinationType

        typCambioDestino.NewTransportArrangerTrader = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, NewTransportArrangerTraderType)(AddressOf GetEnvioCambioDestinoDAANuevoOrganizadorTransporte, data, services)
        typCambioDestino.NewTransporterTrader = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, NewTransporterTraderType)(AddressOf GetEnvioCambioDestinoDAANuevoTransportista, data, services)
        typCambioDestino.TransportDetails = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, TransportDetailsType())(AddressOf GetEnvioCambioDestinoDAADetalleTransporte, data, services)
        typCambioDestino.UpdateEaad = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, UpdateEaadType)(AddressOf GetEnvioCambioDestinoDatosDAA, data, services)
        typCambioDestino.ChangedDestination = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, ChangedDestinationType)(AddressOf GetEnvioCambioDestinoDAAACambioDestino, data, services)

        typCuerpo.ChangeOfDestination = typCambioDestino


        Return typCuerpo
    End Function

#Region "Nuevo Organizador de Transporte"
    ''' <summary>
    ''' Copies language unconditionally and each other NewTransportArranger* column only when it is
    ''' non-empty.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioCambioDestinoDAANuevoOrganizadorTransporte(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As IE813_DAA_CambioDest_Intra.NewTransportArrangerTraderType
        Dim typNuevoOrganizadorTransporte As New IE813_DAA_CambioDest_Intra.NewTransportArrangerTraderType

        typNuevoOrganizadorTransporte.language = data.dtDAA.Rows(0).Item("language")
        If Length(data.dtDAA.Rows(0).Item("NewTransportArrangerVatNumber")) > 0 Then typNuevoOrganizadorTransporte.VatNumber = data.dtDAA.Rows(0).Item("NewTransportArrangerVatNumber")
        If Length(data.dtDAA.Rows(0).Item("NewTransportArrangerTraderName")) > 0 Then typNuevoOrganizadorTransporte.TraderName = data.dtDAA.Rows(0).Item("NewTransportArrangerTraderName")
        If Length(data.dtDAA.Rows(0).Item("NewTransportArrangerStreetName")) > 0 Then typNuevoOrganizadorTransporte.StreetName = data.dtDAA.Rows(0).Item("NewTransportArrangerStreetName")
        If Length(data.dtDAA.Rows(0).Item("NewTransportArrangerPostcode")) > 0 Then typNuevoOrganizadorTransporte.Postcode = data.dtDAA.Rows(0).Item("NewTransportArrangerPostcode")
        If Length(data.dtDAA.Rows(0).Item("NewTransportArrangerCity")) > 0 Then typNuevoOrganizadorTransporte.City = data.dtDAA.Rows(0).Item("NewTransportArrangerCity")

        ' The arranger is sent only when name, street, postcode and city are all present; e.g. a
        ' row with a name but no city yields Nothing. VatNumber and language alone never make it
        ' count as present.
        If Length(typNuevoOrganizadorTransporte.TraderName) > 0 AndAlso _
            Length(typNuevoOrganizadorTransporte.StreetName) > 0 AndAlso _
            Length(typNuevoOrganizadorTransporte.Postcode) > 0 AndAlso _
            Length(typNuevoOrganizadorTransporte.City) > 0 Then
            Return typNuevoOrganizadorTransporte
        End If
        Return Nothing
    End Function
#End Region

#Region "Nuevo Transportista"
    ''' <summary>
    ''' Follows the arranger builder for the NewTransporterTrader* columns, with the same rule that
    ''' all four address fields must be present.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioCambioDestinoDAANuevoTransportista(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As IE813_DAA_CambioDest_Intra.NewTransporterTraderType
        Dim typNuevoTransportista As New IE813_DAA_CambioDest_Intra.NewTransporterTraderType

        typNuevoTransportista.language = data.dtDAA.Rows(0).Item("language")
        If Length(data.dtDAA.Rows(0).Item("NewTransporterTraderVatNumber")) > 0 Then typNuevoTransportista.VatNumber = data.dtDAA.Rows(0).Item("NewTransporterTraderVatNumber")
        If Length(data.dtDAA.Rows(0).Item("NewTransporterTraderTraderName")) > 0 Then typNuevoTransportista.TraderName = data.dtDAA.Rows(0).Item("NewTransporterTraderTraderName")
        If Length(data.dtDAA.Rows(0).Item("NewTransporterTraderStreetName")) > 0 Then typNuevoTransportista.StreetName = data.dtDAA.Rows(0).Item("NewTransporterTraderStreetName")
        If Length(data.dtDAA.Rows(0).Item("NewTransporterTraderPostcode")) > 0 Then typNuevoTransportista.Postcode = data.dtDAA.Rows(0).Item("NewTransporterTraderPostcode")
        If Length(data.dtDAA.Rows(0).Item("NewTransporterTraderCity")) > 0 Then typNuevoTransportista.City = data.dtDAA.Rows(0).Item("NewTransporterTraderCity")

        If Length(typNuevoTransportista.TraderName) > 0 AndAlso _
            Length(typNuevoTransportista.StreetName) > 0 AndAlso _
            Length(typNuevoTransportista.Postcode) > 0 AndAlso _
            Length(typNuevoTransportista.City) > 0 Then
            Return typNuevoTransportista
        End If

        Return Nothing
    End Function
#End Region

#Region "Detalle de Transporte"
    ''' <summary>
    ''' Builds one TransportDetailsType per row of the Transporte view for the same IDDAA, taking
    ''' language from the main DAA row; when the view has no rows the result is Nothing.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioCambioDestinoDAADetalleTransporte(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As IE813_DAA_CambioDest_Intra.TransportDetailsType()
        ' Relies on the implicit conversion allowed by Option Strict Off, so the column must hold
        ' a Guid.
        Dim IDDAA As Guid = data.dtDAA.Rows(0).Item("IDDAA")
        Dim dtTransporte As DataTable = New DataEngine().Filter(CAMBIODESTINO_DAA_INTRACOMUNITARIO_VIEWS.Transporte, New FilterItem("IDDAA", IDDAA), Nothing, Nothing, False, False)
        If dtTransporte.Rows.Count > 0 Then
            Dim objLista As TransportDetailsType() = New TransportDetailsType() {}
            For Each objTransporteVx As DataRow In dtTransporte.Rows
                Dim objTransporteDetallado As TransportDetailsType = New TransportDetailsType()
                ' Unit code and identity are always set, and a null column becomes an empty string
                ' through the & String.Empty concatenation.
                objTransporteDetallado.TransportUnitCode = objTransporteVx.Item("TransportUnitCode") & String.Empty
                objTransporteDetallado.IdentityOfTransportUnits = objTransporteVx.Item("IdentityOfTransportUnits") & String.Empty

                ' Read from the ComercialSealIdentification column into
                ' CommercialSealIdentification, only when the column is non-empty.
                If Length(objTransporteVx.Item("ComercialSealIdentification")) > 0 Then objTransporteDetallado.CommercialSealIdentification = objTransporteVx.Item("ComercialSealIdentification")

                ' Language-tagged texts are created only when their value exists, so an empty
                ' column leaves the element Nothing rather than producing an empty tag.
                If Length(objTransporteVx.Item("ComplementaryInformation")) > 0 Then
                    objTransporteDetallado.ComplementaryInformation = New LSDComplementaryInformationType
                    objTransporteDetallado.ComplementaryInformation.language = data.dtDAA.Rows(0).Item("language")
                    objTransporteDetallado.ComplementaryInformation.Value = objTransporteVx.Item("ComplementaryInformation")
                End If

                If Length(objTransporteVx.Item("SealInformation")) > 0 Then
                    objTransporteDetallado.SealInformation = New LSDSealInformationType
                    objTransporteDetallado.SealInformation.language = data.dtDAA.Rows(0).Item("language")
                    objTransporteDetallado.SealInformation.Value = objTransporteVx.Item("SealInformation")
                End If

                ' Grows the array by one slot per row. With Length 0, ReDim Preserve objLista(0)
                ' gives one slot and the item goes to index 0; with Length 1, ReDim (1) gives two
                ' slots and it goes to index 1.
                ReDim Preserve objLista(objLista.Length)
                objLista(objLista.Length - 1) = objTransporteDetallado
            Next

            ' Each row appends exactly one entry, so the array length equals
            ' dtTransporte.Rows.Count.
            If objLista.Count > 0 Then Return objLista
            Return Nothing
        End If
        Return Nothing
    End Function
#End Region

#Region "Datos de DAA"
    'Datos del DAA y ARC para actualizar
    <Task()> Public Shared Function GetEnvioCambioDestinoDatosDAA(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As IE813_DAA_CambioDest_Intra.UpdateEaadType
        ' Reference code, sequence number, journey time, invoice number and transport mode are
        ' copied unconditionally; only InvoiceDate is guarded against null.
        Dim typDatosDAA As New IE813_DAA_CambioDest_Intra.UpdateEaadType

        typDatosDAA.AadReferenceCode = data.dtDAA.Rows(0).Item("AadReferenceCode")
        typDatosDAA.SequenceNumber = data.dtDAA.Rows(0).Item("SequenceNumber")
        typDatosDAA.JourneyTime = data.dtDAA.Rows(0).Item("JourneyTime")
        typDatosDAA.InvoiceNumber = data.dtDAA.Rows(0).Item("InvoiceNumber")
        ' InvoiceDate is a value type, so InvoiceDateSpecified must be set for the XML serializer
        ' to emit it; a null column leaves both unset and the element is omitted.
        If Not IsDBNull(data.dtDAA.Rows(0).Item("InvoiceDate")) Then
            typDatosDAA.InvoiceDate = CDate(data.dtDAA.Rows(0).Item("InvoiceDate"))
            typDatosDAA.InvoiceDateSpecified = True
        End If
        typDatosDAA.TransportModeCode = data.dtDAA.Rows(0).Item("TransportModeCode")

        Return typDatosDAA
    End Function
#End Region

#Region "Cambio de Destino"
    ' DESTINO DEL CAMBIO
    <Task()> Public Shared Function GetEnvioCambioDestinoDAAACambioDestino(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As ChangedDestinationType
        Dim typCambioDestino As New ChangedDestinationType

        ' Maps the stored code to the enum. Codes 1 to 5 go to Item1 to Item5, while 6 goes to
        ' Item7, 7 to Item8 and 8 to Item6. Any other value leaves DestinationTypeCode at its
        ' default.
        Select Case data.dtDAA.Rows(0).Item("DestinationTypeCode")
            Case "1"
                typCambioDestino.DestinationTypeCode = IE813_DAA_CambioDest_Intra.ChangeOfDestinationTypeCode.Item1
            Case "2"
                typCambioDestino.DestinationTypeCode = IE813_DAA_CambioDest_Intra.ChangeOfDestinationTypeCode.Item2
            Case "3"
                typCambioDestino.DestinationTypeCode = IE813_DAA_CambioDest_Intra.ChangeOfDestinationTypeCode.Item3
            Case "4"
                typCambioDestino.DestinationTypeCode = IE813_DAA_CambioDest_Intra.ChangeOfDestinationTypeCode.Item4
            Case "5"
                typCambioDestino.DestinationTypeCode = IE813_DAA_CambioDest_Intra.ChangeOfDestinationTypeCode.Item5
            Case "6"
                typCambioDestino.DestinationTypeCode = IE813_DAA_CambioDest_Intra.ChangeOfDestinationTypeCode.Item7
            Case "7"
                typCambioDestino.DestinationTypeCode = IE813_DAA_CambioDest_Intra.ChangeOfDestinationTypeCode.Item8
            Case "8"
                typCambioDestino.DestinationTypeCode = IE813_DAA_CambioDest_Intra.ChangeOfDestinationTypeCode.Item6
        End Select

        ' Consignee, delivery place and customs office each come from their own task; the
        ' consignee and the customs office can be Nothing, but the delivery place is always
        ' returned.
        typCambioDestino.NewConsigneeTrader = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, NewConsigneeTraderType)(AddressOf GetEnvioCambioDestinoDAANuevoDestinatario, data, services)
        typCambioDestino.DeliveryPlaceTrader = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, DeliveryPlaceTraderType)(AddressOf GetEnvioCambioDestinoDAALugarEntrega, data, services)
        ' ADUANA SALIDA EXPORTACION FISICA
        typCambioDestino.DeliveryPlaceCustomsOffice = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, DeliveryPlaceCustomsOfficeType)(AddressOf GetEnvioCambioDestinoDAAAduanaExportacion, data, services)

        Return typCambioDestino
    End Function

    ' NUEVO DESTINATARIO
    <Task()> Public Shared Function GetEnvioCambioDestinoDAANuevoDestinatario(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As NewConsigneeTraderType
        Dim typNuevoDestinatario As New NewConsigneeTraderType

        typNuevoDestinatario.language = data.dtDAA.Rows(0).Item("language")
        If Length(data.dtDAA.Rows(0).Item("NewConsigneeTraderid")) > 0 Then typNuevoDestinatario.Traderid = data.dtDAA.Rows(0).Item("NewConsigneeTraderid")
        If Length(data.dtDAA.Rows(0).Item("NewConsigneeTraderName")) > 0 Then typNuevoDestinatario.TraderName = data.dtDAA.Rows(0).Item("NewConsigneeTraderName")
        If Length(data.dtDAA.Rows(0).Item("NewConsigneeStreetName")) > 0 Then typNuevoDestinatario.StreetName = data.dtDAA.Rows(0).Item("NewConsigneeStreetName")
        If Length(data.dtDAA.Rows(0).Item("NewConsigneePostCode")) > 0 Then typNuevoDestinatario.Postcode = data.dtDAA.Rows(0).Item("NewConsigneePostCode")
        If Length(data.dtDAA.Rows(0).Item("NewConsigneeCity")) > 0 Then typNuevoDestinatario.City = data.dtDAA.Rows(0).Item("NewConsigneeCity")

        ' Unlike the transport traders, the consignee is sent when any one of name, street,
        ' postcode or city is present; e.g. a city alone still returns the object. A Traderid on
        ' its own does not count.
        If (Length(typNuevoDestinatario.TraderName) > 0 OrElse Length(typNuevoDestinatario.StreetName) > 0 OrElse Length(typNuevoDestinatario.Postcode) > 0) _
           OrElse Length(typNuevoDestinatario.City) > 0 Then
            Return typNuevoDestinatario
        End If

        Return Nothing
    End Function

    ' LUGAR DE ENTREGA
    <Task()> Public Shared Function GetEnvioCambioDestinoDAALugarEntrega(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As DeliveryPlaceTraderType
        Dim typLugarEntrega As New DeliveryPlaceTraderType

        typLugarEntrega.language = data.dtDAA.Rows(0).Item("language")
        ' Traderid is always assigned, with a null column becoming an empty string, and the object
        ' is returned even when every column is empty.
        typLugarEntrega.Traderid = data.dtDAA.Rows(0).Item("DeliveryPlaceTraderid") & String.Empty
        If Length(data.dtDAA.Rows(0).Item("DeliveryPlaceTraderName")) > 0 Then typLugarEntrega.TraderName = data.dtDAA.Rows(0).Item("DeliveryPlaceTraderName")
        If Length(data.dtDAA.Rows(0).Item("DeliveryPlaceStreetName")) > 0 Then typLugarEntrega.StreetName = data.dtDAA.Rows(0).Item("DeliveryPlaceStreetName")
        If Length(data.dtDAA.Rows(0).Item("DeliveryPlacePostcode")) > 0 Then typLugarEntrega.Postcode = data.dtDAA.Rows(0).Item("DeliveryPlacePostcode")
        If Length(data.dtDAA.Rows(0).Item("DeliveryPlaceCity")) > 0 Then typLugarEntrega.City = data.dtDAA.Rows(0).Item("DeliveryPlaceCity")

        Return typLugarEntrega
    End Function

    ' ADUANA SALIDA EXPORTACION FISICA
    <Task()> Public Shared Function GetEnvioCambioDestinoDAAAduanaExportacion(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As DeliveryPlaceCustomsOfficeType
        Dim typAduanaExportacion As New DeliveryPlaceCustomsOfficeType

        If Length(data.dtDAA.Rows(0).Item("CustomsOfficeReferenceNumber")) > 0 Then typAduanaExportacion.ReferenceNumber = data.dtDAA.Rows(0).Item("CustomsOfficeReferenceNumber")
        ' The customs office element is returned only when a reference number was copied;
        ' otherwise Nothing keeps it out of the message.
        If Length(typAduanaExportacion.ReferenceNumber) > 0 Then Return typAduanaExportacion

        Return Nothing
    End Function
#End Region

#End Region

    ' *******************************************************************************************************************************************************
    'PREPARACION DEL FICHERO DE RESPUESTA IE813 DE LA AEAT
    ' *******************************************************************************************************************************************************
    <Serializable()> _
    Public Class DataTratarFicheroAEAT_IE813

        ''' <summary>
        ''' IDDaa keys both the DAA header lookup and every control record written for this reply.
        ''' </summary>
        Public IDDaa As Guid
        Public NDaa As String
        ''' <summary>
        ''' Resp holds an acceptance and Err a refusal; the handler exits when both are Nothing, and
        ''' Err wins when both are set.
        ''' </summary>
        Public Resp As CD813AType1
        Public Err As CD704AType
        ''' <summary>
        ''' When GuardarFichero is False, this path is the file name stored on every control record.
        ''' </summary>
        Public RutaFicheroEnvio As String
        Public GuardarFichero As Boolean
        ''' <summary>
        ''' Not set by the constructor; when it is left empty, the handler uses the current time
        ''' formatted with FORMATO_FECHA_ID.
        ''' </summary>
        Public MessageIdentifierExpertis As String

        ''' <summary>
        ''' GuardarFichero defaults to True, so a caller must pass False explicitly to skip saving
        ''' the file and writing the receipt record.
        ''' </summary>
        Public Sub New(ByVal IDDaa As Guid, ByVal NDaa As String, ByVal Resp As CD813AType1, ByVal Err As CD704AType, ByVal RutaFicheroEnvio As String, Optional ByVal GuardarFichero As Boolean = True)
            Me.IDDaa = IDDaa
            Me.NDaa = NDaa
            Me.Resp = Resp
            Me.Err = Err
            Me.RutaFicheroEnvio = RutaFicheroEnvio
            Me.GuardarFichero = GuardarFichero
        End Sub

    End Class

    ''' <summary>
    ''' Processes one IE813 reply in a fixed order: choose the identifier, optionally save the file
    ''' and log its receipt, then branch on Err to log refusals, or use Resp to validate and apply
    ''' the acceptance.
    ''' </summary>
    <Task()> Public Shared Sub TratarFicheroAEAT_IE813(ByVal data As DataTratarFicheroAEAT_IE813, ByVal services As ServiceProvider)
        ' With no reply of either kind there is nothing to do; this guard also ensures that one of
        ' the save branches below assigns the file result.
        If data Is Nothing OrElse (data.Resp Is Nothing AndAlso data.Err Is Nothing) Then Exit Sub

        ' This identifier is used only for the receipt record in the save step; error and
        ' acceptance records take their identifiers from the reply header.
        Dim MessageIdentifierExpertis As String
        If Length(data.MessageIdentifierExpertis) > 0 Then
            MessageIdentifierExpertis = data.MessageIdentifierExpertis
        Else
            MessageIdentifierExpertis = Format(Now, ETIQ_General.FORMATO_FECHA_ID)
        End If
        Dim objBdgDaaControlEMCS As New BdgDAAControlEMCS
        ' Grabamos el fichero de respuesta
        Dim strNombreFicheroProcesadoAEAT As String
        If data.GuardarFichero Then
            Dim objRutaNombreFichero As EMCSGeneral.DataGrabarFicheroResult
            ' An error reply is saved with AEATError set and takes precedence over Resp when both
            ' are present.
            If Not data.Err Is Nothing Then
                Dim objGrabarFichero As New EMCSGeneral.DataGrabarFichero(data.Err, enumEMCSGrabarAduanetTipoFichero.CambioDestinoDAAIntra, True, data.RutaFicheroEnvio, False)
                objGrabarFichero.NDAA = data.NDaa
                objGrabarFichero.AEATError = True
                objRutaNombreFichero = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, objGrabarFichero, services)
            ElseIf Not data.Resp Is Nothing Then
                Dim objGrabarFichero As New EMCSGeneral.DataGrabarFichero(data.Resp, enumEMCSGrabarAduanetTipoFichero.CambioDestinoDAAIntra, True, data.RutaFicheroEnvio, False)
                objGrabarFichero.NDAA = data.NDaa
                objRutaNombreFichero = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, objGrabarFichero, services)
            End If

            ' Records receipt of the file with code 0 before the reply content is examined.
            Dim objDaaControl As New DataDaaControlEMCS()
            objDaaControl.IDDaaControl = System.Guid.NewGuid()
            objDaaControl.IDDaa = data.IDDaa
            ' Both Fichero and FicheroProcesado point at the saved copy's path.
            objDaaControl.Fichero = objRutaNombreFichero.RutaFicheroProcesado
            objDaaControl.FicheroProcesado = objRutaNombreFichero.RutaFicheroProcesado

            objDaaControl.MessageIdentifierExpertis = MessageIdentifierExpertis
            objDaaControl.CodigoError = 0
            objDaaControl.DescError = ParseFormatString("Recibida Respuesta Cambio de Destino de DAA Intracomunitario")

            Dim dtDaaControl As DataTable = EMCSUtilidades.ObjectToDataTable(objDaaControl, True)
            objBdgDaaControlEMCS.Update(dtDaaControl)

            ' Later records reference the saved copy; without saving, they reference the original
            ' path instead.
            strNombreFicheroProcesadoAEAT = objRutaNombreFichero.RutaFicheroProcesado
        Else
            strNombreFicheroProcesadoAEAT = data.RutaFicheroEnvio
        End If
        ' Si hay errores generales
        If Not data.Err Is Nothing Then
            Dim typErr As CD704AType = data.Err
            Dim dtBDAAc As DataTable

            ' Guardamos los errores en la tabla DAAControlEMCS
            Dim objDaaControl As New DataDaaControlEMCS()
            Dim dtDaaControl As DataTable
            'CASO DE ERROR GENERAL
            If Not typErr.Body.GenericRefusalMessage.FunctionalError Is Nothing AndAlso Enumerable.Count(Of IE813_DAA_CambioDest_Intra.FunctionalErrorType)((typErr.Body.GenericRefusalMessage.FunctionalError)) > 0 Then

                For Each objError As IE813_DAA_CambioDest_Intra.FunctionalErrorType In typErr.Body.GenericRefusalMessage.FunctionalError
                    ' One DataDaaControlEMCS instance is reused for every error, with each field
                    ' reassigned on every pass; a fresh Guid keeps each row's key distinct.
                    objDaaControl.IDDaaControl = System.Guid.NewGuid()
                    objDaaControl.IDDaa = data.IDDaa
                    objDaaControl.Fichero = strNombreFicheroProcesadoAEAT
                    objDaaControl.FicheroProcesado = strNombreFicheroProcesadoAEAT
                    ' CorrelationIdentifier from the reply header is stored as the Expertis
                    ' identifier and MessageIdentifier as AEAT's own.
                    objDaaControl.MessageIdentifierExpertis = typErr.Header.CorrelationIdentifier
                    objDaaControl.MessageIdentifierAEAT = typErr.Header.MessageIdentifier
                    ' Strips the leading "Item" from the enum name to keep the numeric code; e.g.
                    ' Item123 has length 7, so Right keeps the last 7 - 4 = 3 characters, 123.
                    objDaaControl.CodigoError = Right(objError.ErrorType.ToString(), Length(objError.ErrorType.ToString()) - Length("Item"))
                    objDaaControl.DescError = objError.ErrorReason
                    objDaaControl.LocalizacionError = objError.ErrorLocation
                    objDaaControl.ValorOriginal = objError.OriginalAttributeValue

                    dtDaaControl = EMCSUtilidades.ObjectToDataTable(objDaaControl, True)

                    ' Añadimos a la tabla global de control
                    If dtBDAAc Is Nothing Then dtBDAAc = dtDaaControl.Clone
                    ' The accumulator is cloned from the first converted table so its columns
                    ' match, and each single-row table is imported into it so that one Update call
                    ' writes all errors.
                    dtBDAAc.ImportRow(dtDaaControl.Rows(0))
                Next
            Else
                objDaaControl.IDDaaControl = System.Guid.NewGuid()
                objDaaControl.IDDaa = data.IDDaa
                objDaaControl.Fichero = strNombreFicheroProcesadoAEAT
                objDaaControl.FicheroProcesado = strNombreFicheroProcesadoAEAT
                objDaaControl.MessageIdentifierExpertis = typErr.Header.CorrelationIdentifier
                objDaaControl.MessageIdentifierAEAT = typErr.Header.MessageIdentifier
                objDaaControl.CodigoError = -1
                objDaaControl.DescError = ParseFormatString("AEAT ha devuelto un Fichero de Error al Cambio de Destino de DAA Intracomunitario")

                dtDaaControl = EMCSUtilidades.ObjectToDataTable(objDaaControl, True)

                ' Añadimos a la tabla global de control
                If dtBDAAc Is Nothing Then dtBDAAc = dtDaaControl.Clone
                dtBDAAc.ImportRow(dtDaaControl.Rows(0))
            End If

            ' Insertamos los errores 
            objBdgDaaControlEMCS.Update(dtBDAAc)

            ' The refusal is also reported to the LogProcess service obtained from the provider,
            ' so the caller sees a failure in addition to the stored rows.
            Dim services2 As LogProcess = services.GetService(Of LogProcess)()
            Dim objClassErrors As New ClassErrors()
            objClassErrors.MessageError = ParseFormatString("Se han producido errores en el Cambio de Destino del DAA Intracomunitario")

            ' Extends the Errors array by one slot and fills the last slot; e.g. with 2 existing
            ' errors it is resized to 3 and index 2 receives this message.
            ReDim Preserve services2.Errors(Enumerable.Count(services2.Errors))
            services2.Errors(Enumerable.Count(services2.Errors) - 1) = objClassErrors

        Else

            'CASO ACEPTADO
            Dim typAcept As CD813AType1 = data.Resp
            Dim objBdgDaa As New BdgDAACabecera
            ' An acceptance for a DAA whose header is not found is dropped without writing any
            ' control record.
            Dim dtDaa As DataTable = objBdgDaa.Filter(New FilterItem("IDDaa", data.IDDaa), Nothing, Nothing)
            If dtDaa.Rows.Count > 0 Then
                ' Validation checks the acceptance against the stored header, using the reply's
                ' correlation and message identifiers and the file path.
                Dim objValidacionesExpertis As New DataValidacionesExpertisCambioDestinoDAAIntracomunitario(typAcept, dtDaa, typAcept.Header.CorrelationIdentifier, typAcept.Header.MessageIdentifier, strNombreFicheroProcesadoAEAT)
                ' Only a validated acceptance changes the DAA; otherwise the validation's own
                ' control rows are stored in the Else branch.
                If ProcessServer.ExecuteTask(Of DataValidacionesExpertisCambioDestinoDAAIntracomunitario, Boolean)(AddressOf ValidacionesExpertisCambioDestinoDAAIntracomunitario, objValidacionesExpertis, services) Then

                    Try
                        ' The header update and the control insert share one transaction, so on
                        ' any exception both are rolled back before the exception is rethrown.
                        BeginTx()
                        '------------------------------------------
                        ' Actualizamos los datos de DAA 
                        '------------------------------------------
                        If Not dtDaa.Rows(0).Item("TestEMCS") Then
                            dtDaa.Rows(0).Item("UltimoMessageIdentifierCambioDest") = typAcept.Header.MessageIdentifier
                            dtDaa.Rows(0).Item("UltimoFicheroEnviadoCambioDest") = IO.Path.GetFileName(strNombreFicheroProcesadoAEAT)
                            Dim typCambioDestino As ChangeOfDestinationType1 = typAcept.Body.ChangeOfDestination
                            Dim dtmCambioDest As DateTime = typCambioDestino.Attributes.DateAndTimeOfValidationOfChangeOfDestination
                            ' Stored only when the reply carried a real validation time;
                            ' Date.MinValue is what an unset DateTime holds.
                            If Nz(dtmCambioDest, Date.MinValue) <> Date.MinValue Then
                                dtDaa.Rows(0).Item("DateAndTimeOfValidationOfCambioDest") = dtmCambioDest
                            End If
                            dtDaa.Rows(0).Item("CertificadoElectronicoCambioDest") = typCambioDestino.Attributes.CertificadoElectronico
                            ' The stored reference code is kept when the reply omits one, whereas
                            ' ArcSecuencia is always overwritten with the returned sequence
                            ' number.
                            If Length(typCambioDestino.UpdateEaad.AadReferenceCode) > 0 Then dtDaa.Rows(0).Item("AadReferenceCode") = typCambioDestino.UpdateEaad.AadReferenceCode
                            dtDaa.Rows(0).Item("ArcSecuencia") = typCambioDestino.UpdateEaad.SequenceNumber

                            objBdgDaa.Update(dtDaa)
                        End If

                        Dim objDaaControl As New DataDaaControlEMCS()
                        objDaaControl.IDDaaControl = System.Guid.NewGuid()
                        objDaaControl.IDDaa = data.IDDaa
                        objDaaControl.Fichero = strNombreFicheroProcesadoAEAT
                        objDaaControl.FicheroProcesado = strNombreFicheroProcesadoAEAT
                        objDaaControl.MessageIdentifierExpertis = typAcept.Header.CorrelationIdentifier
                        objDaaControl.MessageIdentifierAEAT = typAcept.Header.MessageIdentifier
                        objDaaControl.CodigoError = 0
                        objDaaControl.DescError = ParseFormatString("Fichero de Respuesta Correcto. ID: ({0}) ", _
                                                                     typAcept.Header.CorrelationIdentifier)
                        Dim dtDaaControl As DataTable = EMCSUtilidades.ObjectToDataTable(objDaaControl, True)
                        objBdgDaaControlEMCS.Update(dtDaaControl)
                        CommitTx(True)
                    Catch ex As Exception
                        RollBackTx()
                        Throw ex
                    End Try

                Else
                    ' Writes the control rows produced by the validation task in place of any DAA
                    ' update.
                    objBdgDaaControlEMCS.Update(objValidacionesExpertis.dtCtrl)
                End If
            End If
        End If

    End Sub

    ' *******************************************************************************************************************************************************
    ' funciones de comprobacion en expertis
    ' *******************************************************************************************************************************************************
    <Serializable()> _
    Public Class DataValidacionesExpertisCambioDestinoDAAIntracomunitario

        Inherits EMCSGeneral.DataValidacionesExpertis

        ''' <summary>
        ''' Holds the acceptance being checked; its returned ARC and its correlation identifier are
        ''' the values passed to the validation tasks.
        ''' </summary>
        Public AcepAEAT As CD813AType1

        Public Sub New(ByVal AcepAEAT As CD813AType1, ByVal dtDAA As DataTable, ByVal MessageIdentifierExpertis As String, ByVal MessageIdentifierAEAT As String, ByVal NombreFichero As String)
            ' Fixes the send type to EMCSIntracomunitario for the base validation data.
            MyBase.New(BdgDAACabecera.enumTipoEnvioDAA.EMCSIntracomunitario, dtDAA, MessageIdentifierExpertis, MessageIdentifierAEAT, NombreFichero)
            Me.AcepAEAT = AcepAEAT
        End Sub

    End Class

    ' *******************************************************************************************************************************************************
    <Task()> Public Shared Function ValidacionesExpertisCambioDestinoDAAIntracomunitario(ByVal data As DataValidacionesExpertisCambioDestinoDAAIntracomunitario, ByVal services As ServiceProvider) As Boolean
        ' The first check validates the ARC returned in UpdateEaad against the stored DAA.
        Dim objValidate As New EMCSGeneral.DataValidacionesExpertisCampoTexto(data.TipoEnvioAA, data.dtDAA, data.MessageIdentifierExpertis, data.MessageIdentifierAEAT, data.NombreFichero, data.AcepAEAT.Body.ChangeOfDestination.UpdateEaad.AadReferenceCode)
        ProcessServer.ExecuteTask(Of EMCSGeneral.DataValidacionesExpertisCampoTexto, Boolean)(AddressOf EMCSGeneral.ValidarARC, objValidate, services)

        ' The same object is reused for the second check, with only its text value switched to the
        ' correlation identifier before the change-of-destination message identifier is validated.
        objValidate.ValorCampoTexto = data.AcepAEAT.Header.CorrelationIdentifier
        ProcessServer.ExecuteTask(Of EMCSGeneral.DataValidacionesExpertisCampoTexto, Boolean)(AddressOf EMCSGeneral.ValidarIdentificadorMensajeCambioDestino, objValidate, services)

        ' The task return values are ignored; the outcome is read from dtCtrl, which is copied
        ' back so the caller can store it when validation fails.
        data.dtCtrl = objValidate.dtCtrl
        ' Returns True only when dtCtrl is Nothing or has no rows; any control row makes the
        ' result False.
        Return (Not (objValidate.dtCtrl IsNot Nothing AndAlso objValidate.dtCtrl.Rows.Count <> 0))
    End Function

End Class
