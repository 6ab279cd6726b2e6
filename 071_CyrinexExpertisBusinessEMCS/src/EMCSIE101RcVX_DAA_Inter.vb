' Reads an AEAT IE101 response file registered in the EMCS inbox and maps its content onto a DAA
' header object with its transport and document details. ProcesarXMLFicheroAEAT_IE101Rc loads the
' inbox row, deserializes the XML file it points to and hands the result to
' TratarFicheroAEAT_IE101Rc. GetDAA creates a new header and passes one shared DataGetDAADatos
' wrapper through a fixed sequence of mapping tasks: reception, expedition, destination,
' transport, documents and lines. Each task fills part of that header in place. Option Compare
' Text makes String comparisons with = and <> in this file case-insensitive.
Option Compare Text

Imports System.IO
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Utils
Imports Cyrinex.Expertis.Engine.Data
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.EMCS.IE101Rc_DAA_Inter

Partial Public Class EMCSIE101RcVX_DAA_Inter

#Region " Obtenemos la Ruta de las URL a usar "

    <Task()> Public Shared Function GetUrlService(ByVal data As Object, ByVal services As ServiceProvider) As String

        Dim strUrl As String
        ' Concatenating String.Empty turns a Nothing setting into an empty string before its
        ' length is checked.
        strUrl = EMCSSettings.Ie101RcVX() & String.Empty
        ' In test mode the test URL replaces the production one completely, so a missing test URL
        ' raises its own test-mode error even when the production URL is set.
        If EMCSSettings.ModoPruebas() Then
            strUrl = EMCSSettings.Ie101RcVXPruebas() & String.Empty
            If Length(strUrl) = 0 Then ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente. Modo Pruebas.")
        End If
        If Length(strUrl) = 0 Then ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente.")
        Return strUrl
    End Function

#End Region

#Region " Leer Fichero XML"

    ''' <summary>
    ''' Parameter object for TratarFicheroAEAT_IE101Rc: the inbox row ID, the deserialized response,
    ''' and whether the file should be saved. Saving defaults to True when the flag is omitted.
    ''' </summary>
    <Serializable()> Public Class DataTratarFicheroAEAT_IE101Rc
        Public IDBandejaEntrada As Guid
        Public Resp As IE101Rc_DAA_Inter.IE101Tipo
        Public GuardarFichero As Boolean
        Sub New(ByVal IDBandejaEntrada As Guid, ByVal Resp As IE101Rc_DAA_Inter.IE101Tipo, Optional ByVal GuardarFichero As Boolean = True)
            Me.IDBandejaEntrada = IDBandejaEntrada
            Me.Resp = Resp
            Me.GuardarFichero = GuardarFichero
        End Sub
    End Class

    ''' <summary>
    ''' Only runs when the inbox row exists and is in the RecibidoDeAEAT state, and raises an error
    ''' otherwise. An empty FicheroRecepcion path or a response that deserializes to Nothing ends
    ''' quietly with no processing.
    ''' </summary>
    <Task()> Public Shared Sub ProcesarXMLFicheroAEAT_IE101Rc(ByVal IDBandejaEntrada As Guid, ByVal services As ServiceProvider)

        Dim dtBE As DataTable
        dtBE = New EMCSBandejaEntrada().SelOnPrimaryKey(IDBandejaEntrada)

        If dtBE.Rows.Count > 0 AndAlso dtBE.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.RecibidoDeAEAT Then

            Dim strFichero As String = dtBE.Rows(0)("FicheroRecepcion")

            If Length(strFichero) > 0 Then
                'Inicio leer el fichero XML.
                Dim Serializer As New XmlSerializer(GetType(IE101Rc_DAA_Inter.IE101Tipo))
                ' FileMode.Open requires the file to already exist at the stored path; a missing
                ' file makes the FileStream constructor throw before deserialization starts.
                Dim Stream As New FileStream(strFichero, FileMode.Open)
                Dim Resp As IE101Rc_DAA_Inter.IE101Tipo = Nothing
                Try
                    Resp = Serializer.Deserialize(Stream)
                Finally
                    ' Closing in Finally releases the file handle even when Deserialize throws on
                    ' malformed XML; the exception still propagates to the caller.
                    Stream.Close()
                End Try

                If Not Resp Is Nothing Then
                    ' GuardarFichero is passed as False here, and the ID comes from the loaded
                    ' row, which is the same record looked up by primary key.
                    Dim dataTrat As DataTratarFicheroAEAT_IE101Rc = New DataTratarFicheroAEAT_IE101Rc(dtBE.Rows(0)("IDEMCSBandejaEntrada"), Resp, False)
                    'PROCEDEMOS A TRATAR EL FICHERO RECIBIDO.
                    ProcessServer.ExecuteTask(Of DataTratarFicheroAEAT_IE101Rc)(AddressOf TratarFicheroAEAT_IE101Rc, dataTrat, services)
                End If
            End If
        Else
            ApplicationService.GenerateError("El Fichero indicado no ha sido recibido desde la AEAT.")
        End If

    End Sub

#End Region

#Region " METODOS PARA IMPORTAR LOS DATOS A DAA"

    ''' <summary>
    ''' One instance is shared by all the header mapping tasks in GetDAA, so every task reads the
    ''' same Resp and writes into the same datDaaCab object.
    ''' </summary>
    <Serializable()> Public Class DataGetDAADatos
        Public datDaaCab As DataDaaCabecera
        Public Resp As IE101Rc_DAA_Inter.IE101Tipo
        Sub New(ByVal datDaaCab As DataDaaCabecera, ByVal Resp As IE101Rc_DAA_Inter.IE101Tipo)
            Me.datDaaCab = datDaaCab
            Me.Resp = Resp
        End Sub
    End Class

    ''' <summary>
    ''' Pairs a DAA line with the response item (PartidaTipo) it is built from.
    ''' </summary>
    <Serializable()> Public Class DataGetDAALineasDatos
        Public Linea As DataDaaLinea
        Public Partida As IE101Rc_DAA_Inter.PartidaTipo
        Sub New(ByVal Linea As DataDaaLinea, ByVal Partida As IE101Rc_DAA_Inter.PartidaTipo)
            Me.Linea = Linea
            Me.Partida = Partida
        End Sub
    End Class

    ''' <summary>
    ''' Builds a new DAA from a response. The mapping tasks run in sequence on wrapper d, which
    ''' holds the original header object. Reassigning the local datDAACab does not change
    ''' d.datDaaCab, so every task must modify d.datDaaCab in place. GetDAA returns whatever the
    ''' last task (lines) returns.
    ''' </summary>
    <Task()> Public Shared Function GetDAA(ByVal Resp As IE101Rc_DAA_Inter.IE101Tipo, ByVal services As ServiceProvider) As DataDaaCabecera

        Dim datDAACab As DataDaaCabecera
        datDAACab = New DataDaaCabecera

        ' A new ID is set before the tasks run because GetDAADatosTransporte and
        ' GetDAADatosDocumentos copy the header IDDaa into each detail row they add.
        datDAACab.IDDaa = Guid.NewGuid()
        datDAACab.DaaRecepcion = True
        datDAACab.TestEMCS = False
        datDAACab.TipoDAA = enumEMCSTipoDocumento.Normal 'Tipo de DAA (Normal).
        datDAACab.TipoEnvioDAA = enumEMCSTipoEnvioDAA.Preexpedicion  'Tipo de envio del DAA (Preexpedición).

        Dim d As New DataGetDAADatos(datDAACab, Resp)

        datDAACab = ProcessServer.ExecuteTask(Of DataGetDAADatos, DataDaaCabecera)(AddressOf EMCSIE101RcVX_DAA_Inter.GetDAADatosRecepcion, d, services)
        datDAACab = ProcessServer.ExecuteTask(Of DataGetDAADatos, DataDaaCabecera)(AddressOf EMCSIE101RcVX_DAA_Inter.GetDAADatosExpedicion, d, services)
        datDAACab = ProcessServer.ExecuteTask(Of DataGetDAADatos, DataDaaCabecera)(AddressOf EMCSIE101RcVX_DAA_Inter.GetDAADatosDestino, d, services)
        datDAACab = ProcessServer.ExecuteTask(Of DataGetDAADatos, DataDaaCabecera)(AddressOf EMCSIE101RcVX_DAA_Inter.GetDAADatosTransporte, d, services)
        datDAACab = ProcessServer.ExecuteTask(Of DataGetDAADatos, DataDaaCabecera)(AddressOf EMCSIE101RcVX_DAA_Inter.GetDAADatosDocumentos, d, services)
        datDAACab = ProcessServer.ExecuteTask(Of DataGetDAADatos, DataDaaCabecera)(AddressOf EMCSIE101RcVX_DAA_Inter.GetDAADatosLineas, d, services)

        Return datDAACab

    End Function

    '************************************************************************************************
    '   Cabecera
    '************************************************************************************************

    ' DATOS DE RECEPCION
    <Task()> Public Shared Function GetDAADatosRecepcion(ByVal data As DataGetDAADatos, ByVal services As ServiceProvider) As DataDaaCabecera

        ' A missing response leaves the header unchanged, so GetDAA still returns a header that
        ' has only its defaults.
        If data.Resp Is Nothing Then Return data.datDaaCab

        If Not data.Resp.Cabecera Is Nothing Then
            Dim Enca As IE101Rc_DAA_Inter.CabeceraTipo

            Enca = DirectCast(data.Resp.Cabecera, IE101Rc_DAA_Inter.CabeceraTipo)

            ' Message metadata is copied only when a Cabecera is present. The acceptance data
            ' below does not depend on it and is filled from the Ead body on its own.
            data.datDaaCab.EmisorMensaje = Enca.EmisorMensaje
            data.datDaaCab.NombreEmisorMensaje = Enca.EmisorMensaje
            data.datDaaCab.DestinatarioMensaje = Enca.ReceptorMensaje
            data.datDaaCab.UltimoMessageIdentifierRc = Enca.IdentificadorMensaje
            data.datDaaCab.FechaPreparacion = Enca.FechaPreparacion
            data.datDaaCab.HoraPreparacion = Enca.HoraPreparacion
        End If

        'DOCUMENTO JUSTIFICATIVO
        If data.Resp.Cuerpo Is Nothing OrElse data.Resp.Cuerpo.Ead Is Nothing Then Return data.datDaaCab

        'obtenemos datos de junstificacion DAA
        If Not data.Resp.Cuerpo.Ead.DatosAceptacion Is Nothing Then
            Dim d As IE101Rc_DAA_Inter.DatosAceptacionTipo
            d = data.Resp.Cuerpo.Ead.DatosAceptacion

            data.datDaaCab.AadReferenceCode = d.Arc
            data.datDaaCab.ArcSecuencia = d.ArcSecuencia
            data.datDaaCab.CertificadoElectronicoRc = d.Csv
            ' The validation date and time are joined with one space. For example, a date "D" and
            ' a time "T" are stored as "D T".
            data.datDaaCab.DateAndTimeOfValidationOfEaadRc = d.FechaValidacion & Space(1) & d.HoraValidacion

        End If

        Return data.datDaaCab

    End Function

    '----------------------------------------------------------------

    ' DATOS DE DESTINO
    <Task()> Public Shared Function GetDAADatosDestino(ByVal data As DataGetDAADatos, ByVal services As ServiceProvider) As DataDaaCabecera

        ' Every mapping task repeats this guard because each one can be run on its own with a
        ' partially filled response.
        If data.Resp Is Nothing OrElse data.Resp.Cuerpo Is Nothing OrElse data.Resp.Cuerpo.Ead Is Nothing Then Return data.datDaaCab

        If Not data.Resp.Cuerpo.Ead.DatosDestinatario Is Nothing Then

            Dim d As IE101Rc_DAA_Inter.DatosDestinatarioTipo
            d = data.Resp.Cuerpo.Ead.DatosDestinatario

            data.datDaaCab.TipoDestinoInterno = d.TipoDestino
            data.datDaaCab.NIFDestinatario = d.DestinatarioNif
            data.datDaaCab.SYNOLORDestinatario = d.DestinatarioSynolor
            data.datDaaCab.Destinatario = d.DestinatarioNombre

            ' Only the first two pieces split on DELIMITADOR_DIRECCION are used. The first piece
            ' becomes the street address, untrimmed. The second piece is split again to get the
            ' postal code and the town. Any text after a second address delimiter is dropped.
            If Length(d.LugarEntrega) > 0 Then ' Formato: Calle Numero Linea2, Codigo Postal Ciudad)
                d.LugarEntrega = Trim(d.LugarEntrega)
                Dim aDireccion() As String
                Dim aPoblacion() As String

                aDireccion = Split(d.LugarEntrega, ETIQ_General.DELIMITADOR_DIRECCION)
                If Not aDireccion Is Nothing Then
                    If aDireccion.Count >= 1 Then
                        data.datDaaCab.DireccionDestinatario = aDireccion(0)
                    End If
                    If aDireccion.Count > 1 Then
                        aDireccion(1) = Trim(aDireccion(1))
                        ' Only the first piece of this split is used directly, as the postal code.
                        ' The town is taken from the original string below, so a town name that
                        ' contains the delimiter stays whole.
                        aPoblacion = Split(aDireccion(1), ETIQ_General.DELIMITADOR_COD_POSTAL_POBLACION)
                        If Not aPoblacion Is Nothing Then
                            If aPoblacion.Count >= 1 Then
                                data.datDaaCab.CodPostalDestinatario = aPoblacion(0)
                            End If
                            If aPoblacion.Count > 1 Then
                                ' The town starts right after the postal code and the delimiter.
                                ' For example, with a one-character delimiter and the text
                                ' "PPPPP|Town A|B", Substring(5 + 1) returns "Town A|B", while
                                ' aPoblacion(1) would return only "Town A".
                                data.datDaaCab.PoblacionDestinatario = aDireccion(1).Substring(aPoblacion(0).Length + ETIQ_General.DELIMITADOR_COD_POSTAL_POBLACION.Length)
                            End If
                        End If
                    End If
                End If
            End If

        End If

        ' The ISO country code is stored as received. The internal country ID is resolved
        ' separately through EMCSGeneral.GetIDPaisDesdeISO, so both values are kept.
        If Not data.Resp.Cuerpo.Ead.DatosExportacion Is Nothing Then

            Dim d As IE101Rc_DAA_Inter.DatosExportacionTipo
            d = data.Resp.Cuerpo.Ead.DatosExportacion

            data.datDaaCab.CodigoAduanaExportacion = d.AduanaExportacion
            data.datDaaCab.ISOPaisDestinatario = d.PaisDestino

            Dim IDPais As String
            IDPais = ProcessServer.ExecuteTask(Of String, String)(AddressOf EMCSGeneral.GetIDPaisDesdeISO, data.datDaaCab.ISOPaisDestinatario, services)

            data.datDaaCab.IDPaisDestinatario = IDPais
        End If

        ' The exempt organisation country is resolved the same way as the export country, so both
        ' the ISO code and the internal ID are kept.
        If Not data.Resp.Cuerpo.Ead.DatosOrganismoExento Is Nothing Then

            Dim d As IE101Rc_DAA_Inter.DatosOrganismoExentoTipo
            d = data.Resp.Cuerpo.Ead.DatosOrganismoExento

            data.datDaaCab.TipoOrganismoExento = d.TipoOrganismo
            data.datDaaCab.ISOPaisOrganismoExento = d.PaisOrganismo

            Dim IDPais As String
            IDPais = ProcessServer.ExecuteTask(Of String, String)(AddressOf EMCSGeneral.GetIDPaisDesdeISO, data.datDaaCab.ISOPaisOrganismoExento, services)

            data.datDaaCab.IDPaisOrganismoExento = IDPais
        End If

        Return data.datDaaCab
    End Function

    '----------------------------------------------------------------

    ' DATOS DE TRANSPORTE
    <Task()> Public Shared Function GetDAADatosTransporte(ByVal data As DataGetDAADatos, ByVal services As ServiceProvider) As DataDaaCabecera

        If data.Resp Is Nothing OrElse data.Resp.Cuerpo Is Nothing OrElse data.Resp.Cuerpo.Ead Is Nothing Then Return data.datDaaCab

        If Not data.Resp.Cuerpo.Ead.DatosTransporte Is Nothing Then
            Dim d As IE101Rc_DAA_Inter.DatosTransporteTipo

            d = data.Resp.Cuerpo.Ead.DatosTransporte

            ' General transport data is copied field by field with no conversion.
            data.datDaaCab.IDModoTransporte = d.ModoTransporte
            data.datDaaCab.DuracionTransporte = d.DuracionTransporte
            data.datDaaCab.OrganizacionTransporte = d.OrganizadorTransporte
            data.datDaaCab.InfoExtraMedioTransporte = d.InformacionComplementaria

        End If

        ' The carrier ISO country is stored first and then resolved to an internal ID before the
        ' carrier's identity and address fields are copied.
        If Not data.Resp.Cuerpo.Ead.OrganizadorTransporte Is Nothing Then
            Dim d As IE101Rc_DAA_Inter.OrganizadorTransporteTipo
            d = data.Resp.Cuerpo.Ead.OrganizadorTransporte

            data.datDaaCab.ISOPaisTransportista = d.Pais

            Dim IDPais As String
            IDPais = ProcessServer.ExecuteTask(Of String, String)(AddressOf EMCSGeneral.GetIDPaisDesdeISO, data.datDaaCab.ISOPaisTransportista, services)

            data.datDaaCab.IDPaisTransportista = IDPais
            data.datDaaCab.NIFTransportista = d.NifIva
            data.datDaaCab.Transportista = d.Nombre
            data.datDaaCab.DireccionTransportista = d.CalleNumero
            data.datDaaCab.CodigoPostalTransportista = d.CodigoPostal
            data.datDaaCab.PoblacionTransportista = d.Ciudad

        End If

        ' Each DetallesTransporte element becomes one DataDaaDetalleTransporte linked to the
        ' header through IDDaa, with its country resolved separately. Rows are appended, so
        ' running this task twice on the same header duplicates them.
        If Not data.Resp.Cuerpo.Ead.DetallesTransporte Is Nothing AndAlso data.Resp.Cuerpo.Ead.DetallesTransporte.Count > 0 Then

            For Each det As IE101Rc_DAA_Inter.DetallesTransporteTipo In data.Resp.Cuerpo.Ead.DetallesTransporte

                Dim d As New DataDaaDetalleTransporte
                d.IDDaa = data.datDaaCab.IDDaa

                d.MedioTransporteInterno = det.MedioTransporte
                d.ISOPaisTransporteInterno = det.PaisMedio

                Dim IDPais As String
                IDPais = ProcessServer.ExecuteTask(Of String, String)(AddressOf EMCSGeneral.GetIDPaisDesdeISO, d.ISOPaisTransporteInterno, services)

                d.IDPaisTransporteInterno = IDPais
                d.IdentidadUnidadTransporte = det.IdentificacionMedio
                d.UnidadTransporte = det.UnidadTransporte
                d.IdentidadPrecintoComercial = det.PrecintoMedio

                data.datDaaCab.Transportes.Add(d)

            Next

        End If

        Return data.datDaaCab
    End Function

    '----------------------------------------------------------------

    ' DATOS DE DOCUMENTOS
    <Task()> Public Shared Function GetDAADatosDocumentos(ByVal data As DataGetDAADatos, ByVal services As ServiceProvider) As DataDaaCabecera

        ' Certified documents are appended to Documentos, one row per response element, each
        ' linked through the header IDDaa. As with transports, running the task again adds
        ' duplicate rows.
        If data.Resp Is Nothing OrElse data.Resp.Cuerpo Is Nothing OrElse data.Resp.Cuerpo.Ead Is Nothing Then Return data.datDaaCab

        If Not data.Resp.Cuerpo.Ead.DocumentosCertificados Is Nothing AndAlso data.Resp.Cuerpo.Ead.DocumentosCertificados.Count > 0 Then

            For Each doc As IE101Rc_DAA_Inter.DocumentosCertificadosTipo In data.Resp.Cuerpo.Ead.DocumentosCertificados

                Dim d As New DataDaaDetalleDocumento()
                d.IDDaa = data.datDaaCab.IDDaa

                d.TipoDocumentoInterno = doc.TipoDocumento
                d.NumeroDocumentoInterno = doc.NumeroDocumento
                d.FechaEmisionInterno = doc.FechaEmision
                d.OrganismoEmisorInterno = doc.OrganismoEmisor

                data.datDaaCab.Documentos.Add(d)

            Next

        End If

        ' The agri-food authority codes and the information-transfer flag are copied onto the
        ' header only when that block is present; otherwise the header keeps its previous values.
        If Not data.Resp.Cuerpo.Ead.AutoridadAgroalimentaria Is Nothing Then
            Dim d As IE101Rc_DAA_Inter.AutoridadAgroalimentariaTipo
            d = data.Resp.Cuerpo.Ead.AutoridadAgroalimentaria

            data.datDaaCab.CodigoAutoridadExpedicion = d.CodigoAutoridadExpedicion
            data.datDaaCab.CodigoAutoridadDestino = d.CodigoAutoridadDestino
            data.datDaaCab.CesionInformacion = d.CesionInformacion
        End If

        Return data.datDaaCab

    End Function

    '----------------------------------------------------------------

#End Region

End Class
