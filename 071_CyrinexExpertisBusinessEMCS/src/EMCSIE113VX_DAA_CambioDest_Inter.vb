' Builds the outgoing change-of-destination message for an internal DAA and processes what AEAT
' sends back. PrepararMensajeCambioDestinoDAAInterno loads the DAA's rows from the CambioDestino
' view, validates them and builds the message in parts: the root, the header and the body. The
' body is built by one helper per section, and each helper reads only the first row of the shared
' table. Optional sections come back as Nothing when their deciding fields are empty.
' TratarFicheroAEAT_IE113 handles the reply: it can save the received file, writes control rows,
' and either records the rejection errors or validates the acceptance and updates the DAA header
' inside a transaction.
Option Compare Text
Option Explicit On
Imports System
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.Data
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter


''' <summary>
''' All members are shared Task functions called through ProcessServer.ExecuteTask, and the class
''' holds no state of its own. Everything a step needs travels in the nested data classes below.
''' </summary>
Public Class EMCSIE113VX_DAA_CambioDest_Inter

#Region "Tipos de datos"
    ''' <summary>
    ''' Carries the change-of-destination view table between the message-building steps. Every
    ''' builder indexes Rows(0), so an empty table makes them throw an IndexOutOfRangeException
    ''' instead of producing a message.
    ''' </summary>
    <Serializable()> _
    Public Class DataProcesoEnvioCambioDestinoDAA
        Public dtDAA As DataTable

        Public Sub New(ByVal dtDAA As DataTable)
            Me.dtDAA = dtDAA
        End Sub
    End Class

    ''' <summary>
    ''' Input for reply processing. At least one of Resp or Err must be set, or
    ''' TratarFicheroAEAT_IE113 returns without doing anything. When both are set, Err is the one
    ''' handled.
    ''' </summary>
    <Serializable()> _
        Public Class DataTratarFicheroAEAT_IE113
        Public IDDaa As Guid
        Public NDaa As String
        Public Resp As IE113Tipo1
        Public Err As IE104Tipo
        Public RutaFicheroCambioDestino As String
        Public GuardarFichero As Boolean

        ''' <summary>
        ''' The constructor does not set this field, so it must be assigned afterwards. When it is
        ''' left empty, the control row written after saving the file is keyed by a timestamp
        ''' instead.
        ''' </summary>
        Public MessageIdentifierExpertis As String

        Public Sub New(ByVal IDDaa As Guid, ByVal NDaa As String, _
                        ByVal Resp As IE113Tipo1, ByVal Err As IE104Tipo, ByVal RutaFicheroCambioDestino As String, Optional ByVal GuardarFichero As Boolean = True)
            Me.IDDaa = IDDaa
            Me.NDaa = NDaa
            Me.Resp = Resp
            Me.Err = Err
            Me.RutaFicheroCambioDestino = RutaFicheroCambioDestino
            Me.GuardarFichero = GuardarFichero
        End Sub
    End Class

    ''' <summary>
    ''' Passes the EMCSInterno send type and the message identifiers to the shared base. It adds the
    ''' accepted reply, from which the validation reads the ARC and the related message identifier.
    ''' </summary>
    <Serializable()> _
    Public Class DataValidacionesExpertisCambioDestinoDAAInterno
        Inherits EMCSGeneral.DataValidacionesExpertis

        Public AcepAEAT As IE113Tipo1

        Public Sub New(ByVal AcepAEAT As IE113Tipo1, _
                    ByVal dtDAA As DataTable, ByVal MessageIdentifierExpertis As String, _
                    ByVal MessageIdentifierAEAT As String, ByVal NombreFichero As String)
            MyBase.New(BdgDAACabecera.enumTipoEnvioDAA.EMCSInterno, dtDAA, MessageIdentifierExpertis, MessageIdentifierAEAT, NombreFichero)
            Me.AcepAEAT = AcepAEAT
        End Sub
    End Class
#End Region

    ''' <summary>
    ''' The production URL is read first and replaced by the test URL whenever test mode is on, even
    ''' if a production URL is configured. Concatenating String.Empty turns a Nothing setting into
    ''' an empty string, so Length can test it. Test mode has its own message, which tells which
    ''' setting is missing.
    ''' </summary>
    <Task()> Public Shared Function GetUrlService(ByVal data As Object, ByVal services As ServiceProvider) As String
        Dim Url As String = EMCSSettings.Ie113VX() & String.Empty
        If CBool(EMCSSettings.ModoPruebas) Then
            Url = EMCSSettings.Ie113VXPruebas & String.Empty
            If Length(Url) = 0 Then ApplicationService.GenerateError("El Servicio EMCS Cambio Destino no está configurado correctamente. Modo Pruebas.")
        End If
        If Length(Url) = 0 Then ApplicationService.GenerateError("El Servicio EMCS Cambio Destino no está configurado correctamente.")
        Return Url
    End Function

    ''' <summary>
    ''' Returns Nothing when validation of the view rows fails, so callers must check for Nothing
    ''' before sending. The root is built first and the header and body are attached to it.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeCambioDestinoDAAInterno(ByVal IDDAA As Guid, ByVal services As ServiceProvider) As IE113_DAA_CambioDest_Inter.IE113Tipo
        Dim dtDAA As DataTable = New DataEngine().Filter(CAMBIODESTINO_DAA_INTERNO_VIEWS.CambioDestino, New FilterItem("IDDAA", IDDAA))
        If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf EMCSGeneral.ValidarDatosCambioDestinoDAAInterno, dtDAA, services) Then
            Dim data As New DataProcesoEnvioCambioDestinoDAA(dtDAA)

            Dim Mensaje As IE113_DAA_CambioDest_Inter.IE113Tipo = ProcessServer.ExecuteTask(Of EMCSIE113VX_DAA_CambioDest_Inter.DataProcesoEnvioCambioDestinoDAA, IE113_DAA_CambioDest_Inter.IE113Tipo)(AddressOf EnvioCambioDestinoDAANodoRaiz, data, services)
            Mensaje.Cabecera = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, IE113_DAA_CambioDest_Inter.CabeceraTipo)(AddressOf EnvioCambioDestinoDAACab, data, services)
            ' The message Id copies the header's IdentificadorMensaje, so the header must be
            ' assigned before this line.
            Mensaje.Id = Mensaje.Cabecera.IdentificadorMensaje
            Mensaje.Cuerpo = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, IE113_DAA_CambioDest_Inter.CuerpoTipo)(AddressOf EnvioCambioDestinoDAACuerpo, data, services)

            Return Mensaje
        Else
            Return Nothing

        End If
    End Function

    ''' <summary>
    ''' Sets the declarant from the same columns the header uses for the sender.
    ''' </summary>
    <Task()> Public Shared Function EnvioCambioDestinoDAANodoRaiz(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As IE113_DAA_CambioDest_Inter.IE113Tipo
        Dim DAA As New IE113_DAA_CambioDest_Inter.IE113Tipo

        DAA.NifDeclarante = CStr(data.dtDAA.Rows(0)("EmisorMensaje"))
        DAA.NombreDeclarante = CStr(data.dtDAA.Rows(0)("NombreEmisor"))
        ' Test is assigned only when the row's TestEMCS flag is true. Otherwise it keeps its
        ' default value.
        If CBool(data.dtDAA.Rows(0)("TestEMCS")) Then DAA.Test = EMCSSettings.IndicadorModoTest

        Return DAA
    End Function

    ''' <summary>
    ''' The sender comes from the row, while the receiver always comes from EMCSSettings rather than
    ''' from the data.
    ''' </summary>
    <Task()> Public Shared Function EnvioCambioDestinoDAACab(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As IE113_DAA_CambioDest_Inter.CabeceraTipo
        Dim Cabecera As New IE113_DAA_CambioDest_Inter.CabeceraTipo

        Cabecera.EmisorMensaje = CStr(data.dtDAA.Rows(0)("EmisorMensaje"))
        Cabecera.NombreEmisor = CStr(data.dtDAA.Rows(0)("NombreEmisor"))
        Cabecera.ReceptorMensaje = EMCSSettings.ReceptorMensajeNDEA

        Cabecera.FechaPreparacion = CDate(data.dtDAA.Rows(0)("FechaPreparacion"))
        ' The preparation time is optional and is left unset when the column is empty. The
        ' preparation date is required, because CDate on a null column throws.
        If Length(data.dtDAA.Rows(0)("HoraPreparacion")) > 0 Then Cabecera.HoraPreparacion = CStr(data.dtDAA.Rows(0)("HoraPreparacion"))
        Cabecera.IdentificadorMensaje = CStr(data.dtDAA.Rows(0)("IdentificadorMensaje"))

        Return Cabecera
    End Function

    ''' <summary>
    ''' Builds every section of the change of recipient from the same row. Sections whose builder
    ''' finds too little data are assigned Nothing, while the attributes, document, new recipient
    ''' and new transport sections always hold an object.
    ''' </summary>
    <Task()> Public Shared Function EnvioCambioDestinoDAACuerpo(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As IE113_DAA_CambioDest_Inter.CuerpoTipo
        Dim Cuerpo As New IE113_DAA_CambioDest_Inter.CuerpoTipo
        Dim CambioDestino As New IE113_DAA_CambioDest_Inter.CambioDeDestinatarioTipo

        CambioDestino.Atributos = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, IE113_DAA_CambioDest_Inter.AtributosTipo)(AddressOf GetEnvioCambioDestinoDAAAtributos, data, services)
        CambioDestino.Documento = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, IE113_DAA_CambioDest_Inter.DocumentoTipo)(AddressOf GetEnvioCambioDestinoDAADocumento, data, services)
        CambioDestino.NuevoDestinatario = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, IE113_DAA_CambioDest_Inter.NuevoDestinatarioTipo)(AddressOf GetEnvioCambioDestinoDAANuevoDestinatario, data, services)

        CambioDestino.NuevoExportacion = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, IE113_DAA_CambioDest_Inter.NuevoExportacionTipo)(AddressOf GetEnvioCambioDestinoDAANuevoExportacion, data, services)
        CambioDestino.NuevoOrganismoExento = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, IE113_DAA_CambioDest_Inter.NuevoOrganismoExentoTipo)(AddressOf GetEnvioCambioDestinoDAANuevoOrganismoExento, data, services)

        CambioDestino.NuevoTransporte = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, IE113_DAA_CambioDest_Inter.NuevoTransporteTipo)(AddressOf GetEnvioCambioDestinoDAANuevoTransporte, data, services)

        CambioDestino.NuevoOrganizadorTransporte = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, IE113_DAA_CambioDest_Inter.NuevoOrganizadorTransporteTipo)(AddressOf GetEnvioCambioDestinoDAANuevoOrganizadorTransporte, data, services)
        CambioDestino.NuevoDetallesTransporte = ProcessServer.ExecuteTask(Of DataProcesoEnvioCambioDestinoDAA, IE113_DAA_CambioDest_Inter.NuevoDetallesTransporteTipo())(AddressOf GetEnvioCambioDestinoDAANuevoDetalleTransporte, data, services)

        Cuerpo.CambioDeDestinatario = CambioDestino

        Return Cuerpo
    End Function

    ''' <summary>
    ''' Returns a new AtributosTipo without assigning anything from the row, so this section always
    ''' carries its default values.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioCambioDestinoDAAAtributos(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As IE113_DAA_CambioDest_Inter.AtributosTipo
        Dim Atributos As New IE113_DAA_CambioDest_Inter.AtributosTipo

        Return Atributos
    End Function

    ''' <summary>
    ''' The ARC and its sequence are read without a length check, so a null in either column makes
    ''' CStr throw.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioCambioDestinoDAADocumento(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As IE113_DAA_CambioDest_Inter.DocumentoTipo
        Dim Documento As New IE113_DAA_CambioDest_Inter.DocumentoTipo

        Documento.Arc = CStr(data.dtDAA.Rows(0)("DocumentoArc"))
        Documento.ArcSecuencia = CStr(data.dtDAA.Rows(0)("DocumentoArcSecuencia"))

        Return Documento
    End Function

    ''' <summary>
    ''' The fiscal regime and destination type are always copied. Every other field is copied only
    ''' when its column has content.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioCambioDestinoDAANuevoDestinatario(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As IE113_DAA_CambioDest_Inter.NuevoDestinatarioTipo
        Dim NuevoDestinatario As New IE113_DAA_CambioDest_Inter.NuevoDestinatarioTipo

        NuevoDestinatario.RegimenFiscal = CStr(data.dtDAA.Rows(0)("NuevoDestinatarioRegimenFiscal"))
        NuevoDestinatario.TipoDestino = CStr(data.dtDAA.Rows(0)("NuevoDestinatarioTipoDestino"))

        If Length(data.dtDAA.Rows(0)("NuevoDestinatarioDestinatarioNif")) > 0 Then NuevoDestinatario.DestinatarioNif = CStr(data.dtDAA.Rows(0)("NuevoDestinatarioDestinatarioNif"))
        If Length(data.dtDAA.Rows(0)("NuevoDestinatarioDestinatarioNombre")) > 0 Then NuevoDestinatario.DestinatarioNombre = CStr(data.dtDAA.Rows(0)("NuevoDestinatarioDestinatarioNombre"))
        If Length(data.dtDAA.Rows(0)("NuevoDestinatarioDestinatarioSynolor")) > 0 Then NuevoDestinatario.DestinatarioSynolor = CStr(data.dtDAA.Rows(0)("NuevoDestinatarioDestinatarioSynolor"))

        If Length(data.dtDAA.Rows(0)("NuevoDestinatarioLugarEntrega")) > 0 Then NuevoDestinatario.LugarEntrega = CStr(data.dtDAA.Rows(0)("NuevoDestinatarioLugarEntrega"))
        If Length(data.dtDAA.Rows(0)("NuevoDestinatarioNumeroFactura")) > 0 Then NuevoDestinatario.NumeroFactura = CStr(data.dtDAA.Rows(0)("NuevoDestinatarioNumeroFactura"))
        ' Nz maps a null date to Date.MinValue. As a result, both a missing invoice date and one
        ' stored as MinValue leave FechaFactura unset.
        If Nz(data.dtDAA.Rows(0)("NuevoDestinatarioFechaFactura"), Date.MinValue) <> Date.MinValue Then NuevoDestinatario.FechaFactura = CType(data.dtDAA.Rows(0)("NuevoDestinatarioFechaFactura"), Date)

        Return NuevoDestinatario
    End Function

    ''' <summary>
    ''' The export section is returned only when both the customs office and the destination country
    ''' are present. For example, an office with an empty country gives Nothing, and the partly
    ''' filled object is discarded.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioCambioDestinoDAANuevoExportacion(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As IE113_DAA_CambioDest_Inter.NuevoExportacionTipo
        Dim NuevoExportacion As New IE113_DAA_CambioDest_Inter.NuevoExportacionTipo
        If Length(data.dtDAA.Rows(0)("NuevoExportacionAduanaExportacion")) > 0 Then NuevoExportacion.AduanaExportacion = CStr(data.dtDAA.Rows(0)("NuevoExportacionAduanaExportacion"))
        If Length(data.dtDAA.Rows(0)("NuevoExportacionPaisDestino")) > 0 Then NuevoExportacion.PaisDestino = CStr(data.dtDAA.Rows(0)("NuevoExportacionPaisDestino"))

        If Length(NuevoExportacion.AduanaExportacion) > 0 AndAlso Length(NuevoExportacion.PaisDestino) > 0 Then
            Return NuevoExportacion
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Unlike the export section, one field is enough here (OrElse). A row with only a country
    ''' gives a section with PaisOrganismo set and TipoOrganismo unset. Nothing is returned only
    ''' when both are empty.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioCambioDestinoDAANuevoOrganismoExento(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As IE113_DAA_CambioDest_Inter.NuevoOrganismoExentoTipo
        Dim NuevoOrganismoExento As New IE113_DAA_CambioDest_Inter.NuevoOrganismoExentoTipo
        If Length(data.dtDAA.Rows(0)("NuevoOrganismoExentoTipoOrganismo")) > 0 Then NuevoOrganismoExento.TipoOrganismo = CStr(data.dtDAA.Rows(0)("NuevoOrganismoExentoTipoOrganismo"))
        If Length(data.dtDAA.Rows(0)("NuevoOrganismoExentoPaisOrganismo")) > 0 Then NuevoOrganismoExento.PaisOrganismo = CStr(data.dtDAA.Rows(0)("NuevoOrganismoExentoPaisOrganismo"))

        If Length(NuevoOrganismoExento.TipoOrganismo) > 0 OrElse Length(NuevoOrganismoExento.PaisOrganismo) > 0 Then
            Return NuevoOrganismoExento
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' The mode, duration and organizer columns are required, so CStr throws on a null. This
    ''' builder always returns an object.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioCambioDestinoDAANuevoTransporte(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As IE113_DAA_CambioDest_Inter.NuevoTransporteTipo
        Dim NuevoTransporte As New IE113_DAA_CambioDest_Inter.NuevoTransporteTipo

        NuevoTransporte.ModoTransporte = CStr(data.dtDAA.Rows(0)("NuevoTransporteModoTransporte"))
        NuevoTransporte.DuracionTransporte = CStr(data.dtDAA.Rows(0)("NuevoTransporteDuracionTransporte"))
        NuevoTransporte.OrganizadorTransporte = CStr(data.dtDAA.Rows(0)("NuevoTransporteOrganizadorTransporte"))
        If Length(data.dtDAA.Rows(0)("NuevoTransporteInformacionComplementaria")) > 0 Then NuevoTransporte.InformacionComplementaria = CStr(data.dtDAA.Rows(0)("NuevoTransporteInformacionComplementaria"))

        Return NuevoTransporte
    End Function

    ''' <summary>
    ''' Copies every non-empty address column first, then keeps the section only if country, VAT
    ''' number and name are all present. If any of those three is missing, the street, city and
    ''' postal code are dropped as well.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioCambioDestinoDAANuevoOrganizadorTransporte(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As IE113_DAA_CambioDest_Inter.NuevoOrganizadorTransporteTipo
        Dim NuevoOrganizadorTransporte As New IE113_DAA_CambioDest_Inter.NuevoOrganizadorTransporteTipo
        If Length(data.dtDAA.Rows(0)("NuevoOrganizadorTransportePais")) > 0 Then NuevoOrganizadorTransporte.Pais = CStr(data.dtDAA.Rows(0)("NuevoOrganizadorTransportePais"))
        If Length(data.dtDAA.Rows(0)("NuevoOrganizadorTransporteNifIva")) > 0 Then NuevoOrganizadorTransporte.NifIva = CStr(data.dtDAA.Rows(0)("NuevoOrganizadorTransporteNifIva"))
        If Length(data.dtDAA.Rows(0)("NuevoOrganizadorTransporteNombre")) > 0 Then NuevoOrganizadorTransporte.Nombre = CStr(data.dtDAA.Rows(0)("NuevoOrganizadorTransporteNombre"))
        If Length(data.dtDAA.Rows(0)("NuevoOrganizadorTransporteCalleNumero")) > 0 Then NuevoOrganizadorTransporte.CalleNumero = CStr(data.dtDAA.Rows(0)("NuevoOrganizadorTransporteCalleNumero"))
        If Length(data.dtDAA.Rows(0)("NuevoOrganizadorTransporteCiudad")) > 0 Then NuevoOrganizadorTransporte.Ciudad = CStr(data.dtDAA.Rows(0)("NuevoOrganizadorTransporteCiudad"))
        If Length(data.dtDAA.Rows(0)("NuevoOrganizadorTransporteCodigoPostal")) > 0 Then NuevoOrganizadorTransporte.CodigoPostal = CStr(data.dtDAA.Rows(0)("NuevoOrganizadorTransporteCodigoPostal"))

        If Length(NuevoOrganizadorTransporte.Pais) > 0 AndAlso Length(NuevoOrganizadorTransporte.NifIva) > 0 AndAlso Length(NuevoOrganizadorTransporte.Nombre) > 0 Then
            Return NuevoOrganizadorTransporte
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Transport details come from a separate view, DAA_INTERNO_VIEWS.Transporte, filtered by the
    ''' IDDAA of the first change-of-destination row. The result has one detail per returned row, or
    ''' Nothing when there are none.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioCambioDestinoDAANuevoDetalleTransporte(ByVal data As DataProcesoEnvioCambioDestinoDAA, ByVal services As ServiceProvider) As IE113_DAA_CambioDest_Inter.NuevoDetallesTransporteTipo()
        Dim dtNuevosDetallesTransporte As DataTable = New DataEngine().Filter(DAA_INTERNO_VIEWS.Transporte, New FilterItem("IDDAA", CType(data.dtDAA.Rows(0)("IDDAA"), Guid)))
        If dtNuevosDetallesTransporte.Rows.Count > 0 Then
            Dim NuevoDetallesTransporte As IE113_DAA_CambioDest_Inter.NuevoDetallesTransporteTipo()
            ' ReDim to -1 creates an empty array rather than Nothing, so the .Length calls inside
            ' the loop work on the first pass.
            ReDim NuevoDetallesTransporte(-1)

            For Each rd As DataRow In dtNuevosDetallesTransporte.Rows
                Dim NuevoDetalleTransporte As New IE113_DAA_CambioDest_Inter.NuevoDetallesTransporteTipo

                ' The medium, identification and unit are required and throw on a null. The
                ' country and seal are copied only when present.
                NuevoDetalleTransporte.MedioTransporte = CStr(rd("DetalleTransporteMedio"))
                If Length(rd("DetalleTransportePais")) > 0 Then NuevoDetalleTransporte.PaisMedio = CStr(rd("DetalleTransportePais"))
                NuevoDetalleTransporte.IdentificacionMedio = CStr(rd("DetalleTransporteIdentificacion"))
                NuevoDetalleTransporte.UnidadTransporte = CStr(rd("DetalleTransporteUnidad"))
                If Length(rd("DetalleTransportePrecinto")) > 0 Then NuevoDetalleTransporte.PrecintoMedio = CStr(rd("DetalleTransportePrecinto"))

                ' Each pass grows the array by one and fills the new last slot. With three rows
                ' the length goes 1, 2, 3, and each detail lands at index Length - 1.
                ReDim Preserve NuevoDetallesTransporte(NuevoDetallesTransporte.Length)
                NuevoDetallesTransporte(NuevoDetallesTransporte.Length - 1) = NuevoDetalleTransporte
            Next

            If NuevoDetallesTransporte.Count > 0 Then Return NuevoDetallesTransporte
        End If
        Return Nothing
    End Function

#Region "AEAT -> Expertis"

    ''' <summary>
    ''' Returns at once when data is Nothing or when neither a response nor an error message is
    ''' present. Because of this guard, exactly one branch of the file-saving block below always
    ''' runs and assigns Result.
    ''' </summary>
    <Task()> Public Shared Sub TratarFicheroAEAT_IE113(ByVal data As DataTratarFicheroAEAT_IE113, ByVal services As ServiceProvider)
        If Not (Not data Is Nothing AndAlso (Not data.Resp Is Nothing OrElse Not data.Err Is Nothing)) Then Exit Sub

#Region "Key Identificador"
        ' The control row for the saved file is keyed by the Expertis message identifier when one
        ' was supplied. Otherwise the key is the current time in FORMATO_FECHA_ID format.
        Dim Key As String
        If Length(data.MessageIdentifierExpertis) > 0 Then
            Key = data.MessageIdentifierExpertis
        Else
            Key = Format(Now, ETIQ_General.FORMATO_FECHA_ID)
        End If
#End Region

        Dim DAACtrl As New BdgDAAControlEMCS()
        Dim dt As DataTable
        Dim RutaFichero As String
        Dim Result As EMCSGeneral.DataGrabarFicheroResult

        ' When saving is on, an error message is written with AEATError set, and a response is
        ' written only if there is no error. The processed path returned by GrabarFichero becomes
        ' the path recorded in every later control row.
        If data.GuardarFichero Then

            If Not data.Err Is Nothing Then
                Dim DataFichero = New EMCSGeneral.DataGrabarFichero(data.Err, enumEMCSGrabarAduanetTipoFichero.CambioDestinoDAAInterno, True, data.RutaFicheroCambioDestino)
                DataFichero.NDAA = data.NDaa
                DataFichero.AEATError = True
                Result = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, DataFichero, services)

            ElseIf Not data.Resp Is Nothing Then
                Dim DataFichero = New EMCSGeneral.DataGrabarFichero(data.Resp, enumEMCSGrabarAduanetTipoFichero.CambioDestinoDAAInterno, True, data.RutaFicheroCambioDestino)
                DataFichero.NDAA = data.NDaa
                Result = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, DataFichero, services)

            End If

            ' iniciarlizar variables para el guardado
            Dim data1 As New DataDaaControlEMCS()
            data1.IDDaaControl = Guid.NewGuid()
            data1.IDDaa = data.IDDaa
            data1.Fichero = Result.RutaFicheroProcesado
            data1.FicheroProcesado = Result.RutaFicheroProcesado
            data1.MessageIdentifierExpertis = Key
            data1.CodigoError = CStr(0)
            ' This first control row always uses code 0, even when the saved file is an AEAT
            ' error. The error rows are added separately below.
            data1.DescError = ParseFormatString("Recibida Respuesta Envío de Cambio Destino de DAA Interno")

            ' Converts the control object into a table, which is what DAACtrl.Update takes.
            dt = EMCSUtilidades.ObjectToDataTable(data1, True)
            DAACtrl.Update(dt)
            RutaFichero = Result.RutaFicheroProcesado
        Else
            ' Without saving, the caller's path is recorded unchanged in the control rows.
            RutaFichero = data.RutaFicheroCambioDestino
        End If

        ' Writes one control row per functional error, keyed by the reply's related and own
        ' identifiers rather than by Key. When AEAT sends no functional errors, a single row with
        ' code -1 records a generic rejection.
        If Not data.Err Is Nothing Then
            ' grabado de errores
            Dim data1 As New DataDaaControlEMCS()
            Dim dt1 As DataTable
            Dim dtF As DataTable = Nothing

            With CType(data.Err, IE104Tipo)
                If Not .Cuerpo.MensajeRechazo.ErrorFuncional Is Nothing AndAlso .Cuerpo.MensajeRechazo.ErrorFuncional.Count > 0 Then
                    For Each er1 As ErrorFuncionalTipo In .Cuerpo.MensajeRechazo.ErrorFuncional
                        ' data1 is reused across iterations. Every field is overwritten and given
                        ' a new Guid, and ImportRow copies the converted row into dtF, so earlier
                        ' rows keep their own values.
                        data1.IDDaaControl = Guid.NewGuid()
                        data1.IDDaa = data.IDDaa
                        data1.Fichero = RutaFichero
                        data1.FicheroProcesado = RutaFichero
                        data1.MessageIdentifierExpertis = .Cabecera.IdentificadorRelacionado
                        data1.MessageIdentifierAEAT = .Cabecera.IdentificadorMensaje
                        data1.CodigoError = er1.CodigoError
                        data1.DescError = er1.MotivoError
                        data1.LocalizacionError = er1.PosicionError
                        data1.ValorOriginal = er1.ValorOriginal

                        dt1 = EMCSUtilidades.ObjectToDataTable(data1, True)
                        ' dtF takes its schema from the first converted row. This lets all error
                        ' rows go to the database in the single Update after the loop.
                        If dtF Is Nothing Then dtF = dt1.Clone()

                        dtF.ImportRow(dt1.Rows(0))
                    Next
                Else
                    data1.IDDaaControl = Guid.NewGuid()
                    data1.IDDaa = data.IDDaa
                    data1.Fichero = RutaFichero
                    data1.FicheroProcesado = RutaFichero
                    data1.MessageIdentifierExpertis = .Cabecera.IdentificadorRelacionado
                    data1.MessageIdentifierAEAT = .Cabecera.IdentificadorMensaje
                    data1.CodigoError = CStr(-1)
                    data1.DescError = ParseFormatString("AEAT ha devuelto un Fichero de Error al Envío del Cambio Destino de DAA Interno")

                    dt1 = EMCSUtilidades.ObjectToDataTable(data1, True)
                    If dtF Is Nothing Then dtF = dt1.Clone()
                    dtF.ImportRow(dt1.Rows(0))
                End If

                ' The error rows are saved without a transaction, unlike the acceptance branch.
                DAACtrl.Update(dtF)

                With services.GetService(Of LogProcess)()
                    Dim er As New ClassErrors()
                    er.MessageError = ParseFormatString("Se han producido errores en el Envío del Cambio Destino del DAA Interno")
                    ' Grows the process log's error array by one and puts the summary message in
                    ' the new last slot. The caller sees a failure while the details stay in the
                    ' control table.
                    ReDim Preserve .Errors(.Errors.Count)
                    .Errors(.Errors.Count - 1) = er
                End With
            End With


        Else
            ' procesado del Mensaje de Respuesta
            With CType(data.Resp, IE113_DAA_CambioDest_Inter.IE113Tipo1)

                Dim dtDAA As DataTable
                Dim DAAC As New BdgDAACabecera()
                dtDAA = DAAC.Filter(New FilterItem("IDDaa", data.IDDaa))
                If dtDAA.Rows.Count > 0 Then

                    ' Validaciones en Expertis CambioDestinoDAA
                    Dim DataValidar = New DataValidacionesExpertisCambioDestinoDAAInterno(data.Resp, _
                                                                        dtDAA, _
                                                                        data.Resp.Cabecera.IdentificadorRelacionado, _
                                                                        data.Resp.Cabecera.IdentificadorMensaje, _
                                                                        RutaFichero)
                    ' The related identifier is passed as the Expertis identifier and the reply's
                    ' own identifier as the AEAT one, matching the order the base constructor
                    ' expects.
                    If ProcessServer.ExecuteTask(Of DataValidacionesExpertisCambioDestinoDAAInterno, Boolean)(AddressOf EMCSIE113VX_DAA_CambioDest_Inter.ValidacionesExpertisCambioDestinoDAAInterno, DataValidar, services) Then

                        Try
#Region "Actualizar estado DAA"
                            ' The header update and the success control row are committed
                            ' together. Any exception rolls back both and is re-thrown to the
                            ' caller.
                            AdminData.BeginTx()

                            ' actualizar el nuevo estado del DAA cuando no sea modo test
                            If Not dtDAA.Rows(0)("TestEMCS") Then
                                dtDAA.Rows(0)("UltimoMessageIdentifierCambioDest") = .Cabecera.IdentificadorMensaje
                                ' Only the file name is stored, without its folder.
                                dtDAA.Rows(0)("UltimoFicheroEnviadoCambioDest") = System.IO.Path.GetFileName(RutaFichero)

                                Dim Atributos As IE113_DAA_CambioDest_Inter.AtributosTipo1 = .Cuerpo.CambioDeDestinatario.Atributos

                                ' Joins the validation date and time with a single space only when
                                ' both exist. For example, a date alone gives just the formatted
                                ' date, a time alone gives just the time, and both give "date
                                ' time". The column is not written when both are empty.
                                Dim DateAndTimeOfValidationOfCambioDest As String = String.Empty
                                If Length(Atributos.FechaValidacion) > 0 Then DateAndTimeOfValidationOfCambioDest = Format(Atributos.FechaValidacion, ETIQ_General.FORMATO_FECHA)
                                If Length(Atributos.HoraValidacion) > 0 Then
                                    If Length(DateAndTimeOfValidationOfCambioDest) > 0 Then DateAndTimeOfValidationOfCambioDest &= Space(1)
                                    DateAndTimeOfValidationOfCambioDest &= Format(Atributos.HoraValidacion, ETIQ_General.FORMATO_HORA)
                                End If
                                If Length(DateAndTimeOfValidationOfCambioDest) > 0 Then dtDAA.Rows(0)("DateAndTimeOfValidationOfCambioDest") = DateAndTimeOfValidationOfCambioDest
                                dtDAA.Rows(0)("CertificadoElectronicoCambioDest") = Atributos.Csv
                                ' The ARC sequence is refreshed from the value AEAT returned,
                                ' replacing the stored one.
                                dtDAA.Rows(0)("ArcSecuencia") = .Cuerpo.CambioDeDestinatario.Documento.ArcSecuencia

                                DAAC.Update(dtDAA)

                            End If

#End Region

                            ' grabado del control del errores
                            Dim data1 As New DataDaaControlEMCS()
                            data1.IDDaaControl = Guid.NewGuid()
                            data1.IDDaa = data.IDDaa
                            data1.Fichero = RutaFichero
                            data1.FicheroProcesado = RutaFichero
                            data1.MessageIdentifierExpertis = .Cabecera.IdentificadorRelacionado
                            data1.MessageIdentifierAEAT = .Cabecera.IdentificadorMensaje
                            data1.CodigoError = CStr(0)
                            ' The description includes the related identifier so the accepted send
                            ' can be traced in the control table.
                            data1.DescError = ParseFormatString("Fichero de Respuesta Correcto. ID: ({0}) ", .Cabecera.IdentificadorRelacionado)

                            Dim dt1 As DataTable = EMCSUtilidades.ObjectToDataTable(data1, True)
                            DAACtrl.Update(dt1)

                            AdminData.CommitTx(True)
                        Catch ex As Exception
                            AdminData.RollBackTx()
                            Throw ex
                        End Try

                    End If

                End If

            End With

        End If
    End Sub

    ''' <summary>
    ''' Runs the ARC check and then the message-identifier check on one shared parameter object. The
    ''' result ignores the Boolean each check returns and depends only on whether DataTexto.dtCtrl
    ''' ends up holding rows.
    ''' </summary>
    <Task()> Public Shared Function ValidacionesExpertisCambioDestinoDAAInterno(ByVal data As DataValidacionesExpertisCambioDestinoDAAInterno, ByVal services As ServiceProvider) As Boolean

        ' Validaciones campos de texto
        ' ARC
        Dim DataTexto = New EMCSGeneral.DataValidacionesExpertisCampoTexto( _
                                                            data.TipoEnvioAA, _
                                                            data.dtDAA, _
                                                            data.MessageIdentifierExpertis, _
                                                            data.MessageIdentifierAEAT, _
                                                            data.NombreFichero, _
                                                            data.AcepAEAT.Cuerpo.CambioDeDestinatario.Documento.Arc)
        ProcessServer.ExecuteTask(Of EMCSGeneral.DataValidacionesExpertisCampoTexto, Boolean)(AddressOf EMCSGeneral.ValidarARC, _
                                                                                DataTexto, _
                                                                                services)

        ' Identificador Mensaje
        DataTexto.ValorCampoTexto = data.AcepAEAT.Cabecera.IdentificadorRelacionado
        ProcessServer.ExecuteTask(Of EMCSGeneral.DataValidacionesExpertisCampoTexto, Boolean)(AddressOf EMCSGeneral.ValidarIdentificadorMensajeCambioDestino, _
                                                                                DataTexto, _
                                                                                services)

        ' A dtCtrl that is Nothing counts the same as an empty one: both mean the reply passed.
        If Not DataTexto.dtCtrl Is Nothing AndAlso _
            DataTexto.dtCtrl.Rows.Count <> 0 Then
            Return False
        Else
            Return True
        End If
    End Function
#End Region

End Class
