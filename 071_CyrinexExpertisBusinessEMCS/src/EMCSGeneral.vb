' Provides the shared EMCS tasks: naming and writing the XML files exchanged with the AEAT,
' splitting a document number into type and identifier, checking a DAA header or line row for
' required fields, comparing values read from an incoming message with the stored DAA, and
' classifying a DAA as domestic, EU or export from an address's country. Every task is Shared and
' takes one serializable data object plus a ServiceProvider, which also supplies shared instances
' such as the path parameters and LogProcess. GrabarFichero runs GetNombreFichero before writing,
' and both GetTipoDAAPorSYNOLOR and GetTipoDAA end in GetTipoDAADireccion. Option Compare Text
' makes every string = and <> here case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Xml
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Business.General


''' <summary>
''' Holds no instance state: every member is a Shared task or a nested data class, so the tasks
''' share data only through their arguments and the instances that services hands out.
''' </summary>
<System.Serializable()> _
Public Class EMCSGeneral


#Region "Grabar XML"

    ''' <summary>
    ''' Writes data.ObjetoGrabar as indented UTF-8 XML into the processed-files folder. The file
    ''' name and message identifier both come from GetNombreFichero, so the identifier returned to
    ''' the caller is the same one embedded in the name. The full path is returned in
    ''' RutaFicheroProcesado, while RutaFichero comes back empty.
    ''' </summary>
    <Task()> Public Shared Function GrabarFichero(ByVal data As DataGrabarFichero, ByVal services As ServiceProvider) As DataGrabarFicheroResult

        ' The folder comes from the EMCSParametrosRutas instance held by services, so it must be
        ' filled in before this task runs; nothing here checks that RutaFicherosProcesados is set
        ' or that the folder exists.
        Dim oParam As EMCSParametrosRutas = services.GetService(Of EMCSParametrosRutas)()

        Dim RutaFicheroProcesados As String = oParam.RutaFicherosProcesados

        ' The DataGetNombreFichero constructor only takes the type, response flag and origin name,
        ' so NDAA, the origin identifier and the error flag are copied field by field afterwards.
        ' Copying the origin identifier only when it is non-empty leaves the constructor's empty
        ' default otherwise, and GetNombreFichero then falls back to a timestamp.
        Dim dataGetNombre As New DataGetNombreFichero(data.TipoFichero, data.Respuesta, data.NombreFicheroOrigen)
        dataGetNombre.NDAA = data.NDAA
        If Length(data.MessageIdentifierOrigen) > 0 Then
            dataGetNombre.MessageIdentifierOrigen = data.MessageIdentifierOrigen
        End If
        dataGetNombre.AEATError = data.AEATError

        ' Runs the naming step through ProcessServer.ExecuteTask with the same services, so it
        ' sees the same shared instances as this call.
        Dim oResultNombre As DataGetNombreFicheroResult = ProcessServer.ExecuteTask(Of DataGetNombreFichero, DataGetNombreFicheroResult)(AddressOf GetNombreFichero, dataGetNombre, services)

        ' Example: with RutaFicherosProcesados "D:\EMCS" on Windows and a name "ePLM-X" plus the
        ' extension constant, the path is "D:\EMCS\ePLM-X" followed by that extension; the
        ' separator is added even if the configured folder already ends with one.
        Dim rutaFichero As String = RutaFicheroProcesados & IO.Path.DirectorySeparatorChar & oResultNombre.NombreFichero

        ' A file left from an earlier save with the same name, for instance one sharing the same
        ' timestamp identifier, is removed before the writer creates the new one.
        If IO.File.Exists(rutaFichero) Then IO.File.Delete(rutaFichero)

        ' Encoding.UTF8 writes a byte order mark at the start of the file, and the writer also
        ' puts the encoding in the XML declaration.
        Dim objXmlTextWriter As New XmlTextWriter(rutaFichero, System.Text.Encoding.UTF8)

        objXmlTextWriter.Formatting = Formatting.Indented
        ' The serializer is built from the runtime type of ObjetoGrabar, so any XML-serializable
        ' class can be passed as Object; a Nothing value fails here with a NullReferenceException.
        Dim objXMLSerializer As New XmlSerializer(data.ObjetoGrabar.GetType)

        ' Passing a namespace table holding one empty qualified name stops XmlSerializer from
        ' adding its default xsi and xsd namespace declarations to the root element, so only the
        ' namespaces declared by the serialized type appear.
        objXMLSerializer.Serialize(objXmlTextWriter, data.ObjetoGrabar, New XmlSerializerNamespaces(New XmlQualifiedName() {New XmlQualifiedName()}))
        ' Closing flushes the indented output to disk and releases the file so later steps can
        ' read or move it.
        objXmlTextWriter.Close()


        ' The first constructor argument is RutaFichero, which stays empty; the written path goes
        ' into RutaFicheroProcesado.
        Return New DataGrabarFicheroResult(String.Empty, rutaFichero, oResultNombre.MessageIdentifier)

    End Function

    ''' <summary>
    ''' Input for GrabarFichero. Respuesta selects the answer-file naming that is derived from
    ''' NombreFicheroOrigen, AEATError adds the error suffix to the name, and NDAA and
    ''' MessageIdentifierOrigen are not in the constructor and must be set as fields when the file
    ''' type needs them.
    ''' </summary>
    <Serializable()> _
    Public Class DataGrabarFichero
        Public ObjetoGrabar As Object
        Public Respuesta As Boolean
        Public NombreFicheroOrigen As String
        Public AEATError As Boolean
        Public MessageIdentifierOrigen As String
        Public NDAA As String
        Public TipoFichero As enumEMCSGrabarAduanetTipoFichero

        Public Sub New(ByVal ObjetoGrabar As Object, ByVal TipoFichero As enumEMCSGrabarAduanetTipoFichero, Optional ByVal Respuesta As Boolean = False, Optional ByVal NombreFicheroOrigen As String = "", Optional ByVal AEATError As Boolean = False)
            Me.ObjetoGrabar = ObjetoGrabar
            Me.TipoFichero = TipoFichero
            Me.Respuesta = Respuesta
            Me.NombreFicheroOrigen = NombreFicheroOrigen
            Me.AEATError = AEATError
        End Sub

    End Class
    ''' <summary>
    ''' Output of GrabarFichero; the constructor parameter RutaFicheroProcesados is stored in the
    ''' field RutaFicheroProcesado.
    ''' </summary>
    <Serializable()> _
    Public Class DataGrabarFicheroResult
        Public RutaFichero As String
        Public RutaFicheroProcesado As String
        Public MessageIdentifier As String

        Public Sub New(ByVal RutaFichero As String, ByVal RutaFicheroProcesados As String, ByVal MessageIdentifier As String)
            Me.RutaFichero = RutaFichero
            Me.RutaFicheroProcesado = RutaFicheroProcesados
            Me.MessageIdentifier = MessageIdentifier
        End Sub
    End Class

#End Region

#Region "Nombre ficheros"

    ''' <summary>
    ''' Builds the file name and the message identifier for one file. Answer files take the origin
    ''' file's base name; outgoing files take a type-specific prefix, the identifier and, for some
    ''' types, the NDAA. In both cases the name ends with the optional error suffix and
    ''' ETIQ_General.EXT, and the returned identifier is the one used in the name.
    ''' </summary>
    <Task()> Public Shared Function GetNombreFichero(ByVal data As DataGetNombreFichero, ByVal services As ServiceProvider) As DataGetNombreFicheroResult

        Dim resultado As New DataGetNombreFicheroResult

        ' The "_ERROR" suffix is kept only when AEATError is True and is placed just before the
        ' extension in every name built below, e.g. "eCRINT-" & id & "_ERROR" & EXT.
        Dim strError As String = "_ERROR"

        If Not data.AEATError Then strError = String.Empty


        ' Para el caso de grabar 
        If data.Respuesta Then
            ' An answer file is named after the file it answers, so an empty NombreFicheroOrigen
            ' is rejected through GenerateError.
            If Length(data.NombreFicheroOrigen) = 0 Then
                ApplicationService.GenerateError("Debe indicar el nombre de Origen para buscar el Fichero Respuesta.")
            Else

                'Tengo que sacar el messageIDentifier
                resultado.MessageIdentifier = data.MessageIdentifierOrigen

                ' With no origin identifier, the current time formatted with FORMATO_FECHA_ID_NS
                ' is used instead.
                If Length(resultado.MessageIdentifier) = 0 Then resultado.MessageIdentifier = Format(Now(), ETIQ_General.FORMATO_FECHA_ID_NS)

                ' GetFileNameWithoutExtension drops both the folder and the last extension.
                ' Example: origin "C:\in\eDAAF3-7-abc.xml" with AEATError False gives
                ' "eDAAF3-7-abc" & RESPUESTA & EXT.
                resultado.NombreFichero = IO.Path.GetFileNameWithoutExtension(data.NombreFicheroOrigen) & ETIQ_General.RESPUESTA & strError & ETIQ_General.EXT

            End If

        Else
            'Aqui serán los ficheros que se vayan a generar para enviar al AEAT.
            resultado.MessageIdentifier = Format(Now(), ETIQ_General.FORMATO_FECHA_ID_NS)

            ' The first ten cases keep the FORMATO_FECHA_ID_NS timestamp set just above and only
            ' choose a prefix. The last nine reuse MessageIdentifierOrigen when it is non-empty
            ' and otherwise take a timestamp in FORMATO_FECHA_ID, and seven of them also put NDAA
            ' in the name. A TipoFichero that matches no case leaves NombreFichero as Nothing
            ' while MessageIdentifier keeps the timestamp.
            Select Case data.TipoFichero

                Case enumEMCSGrabarAduanetTipoFichero.PartesLineasExpedientesLM
                    ' Example: identifier "X" with AEATError True gives "ePLM-X_ERROR" & EXT; with
                    ' AEATError False the same call gives "ePLM-X" & EXT.
                    resultado.NombreFichero = "ePLM-" & resultado.MessageIdentifier & strError & ETIQ_General.EXT

                Case enumEMCSGrabarAduanetTipoFichero.AlbaranCertificacionRecepcion
                    resultado.NombreFichero = "eRcCRINT-" & resultado.MessageIdentifier & strError & ETIQ_General.EXT

                Case enumEMCSGrabarAduanetTipoFichero.AlbaranCertificacionRecepcionINTRA
                    resultado.NombreFichero = "eRcCRINTRA-" & resultado.MessageIdentifier & strError & ETIQ_General.EXT

                Case enumEMCSGrabarAduanetTipoFichero.DAAInternoCabeceraLinea
                    resultado.NombreFichero = "eRcDAAINT-" & resultado.MessageIdentifier & strError & ETIQ_General.EXT

                Case enumEMCSGrabarAduanetTipoFichero.DAAIntracomunitarioCabeceraLinea
                    resultado.NombreFichero = "eRcDAAINTRA-" & resultado.MessageIdentifier & strError & ETIQ_General.EXT

                ' The cancellation prefixes extend the plain DAA prefixes above, so
                ' "eRcDAAINT-CANCEL-" names also begin with "eRcDAAINT-" and "eRcDAAINTRA-CANCEL-"
                ' names with "eRcDAAINTRA-".
                Case enumEMCSGrabarAduanetTipoFichero.CancelacionDAA
                    resultado.NombreFichero = "eRcDAAINT-CANCEL-" & resultado.MessageIdentifier & strError & ETIQ_General.EXT

                Case enumEMCSGrabarAduanetTipoFichero.CancelacionDAAIntracomunitario
                    resultado.NombreFichero = "eRcDAAINTRA-CANCEL-" & resultado.MessageIdentifier & strError & ETIQ_General.EXT

                Case enumEMCSGrabarAduanetTipoFichero.DAAInternoCertificacionRecepcion
                    resultado.NombreFichero = "eRcDAAINT-CD-" & resultado.MessageIdentifier & strError & ETIQ_General.EXT

                Case enumEMCSGrabarAduanetTipoFichero.DAAIntracomunitarioCertificacionRecepcion
                    resultado.NombreFichero = "eRcDAAINTRA-CD-" & resultado.MessageIdentifier & strError & ETIQ_General.EXT

                Case enumEMCSGrabarAduanetTipoFichero.DAAIntracomunitarioCertificacionRecepcionLineasExpedientesLM
                    resultado.NombreFichero = "eRcDAAINTRA-CLE-" & resultado.MessageIdentifier & strError & ETIQ_General.EXT

                ' From here on the identifier is taken from the origin message when given, so the
                ' new file carries that identifier; the fallback timestamp uses FORMATO_FECHA_ID
                ' rather than the FORMATO_FECHA_ID_NS format set before the Select.
                Case enumEMCSGrabarAduanetTipoFichero.CertificadoRecepcion
                    If Length(data.MessageIdentifierOrigen) > 0 Then
                        resultado.MessageIdentifier = data.MessageIdentifierOrigen
                    Else
                        resultado.MessageIdentifier = Format(Now(), ETIQ_General.FORMATO_FECHA_ID)
                    End If
                    resultado.NombreFichero = "eCRINT-" & resultado.MessageIdentifier & strError & ETIQ_General.EXT

                Case enumEMCSGrabarAduanetTipoFichero.CertificadoRecepcionIntracomunitario
                    If Length(data.MessageIdentifierOrigen) > 0 Then
                        resultado.MessageIdentifier = data.MessageIdentifierOrigen
                    Else
                        resultado.MessageIdentifier = Format(Now(), ETIQ_General.FORMATO_FECHA_ID)
                    End If
                    resultado.NombreFichero = "eCRINTRA-" & resultado.MessageIdentifier & strError & ETIQ_General.EXT

                ' NDAA and the identifier are joined by a plain "-". Example: NDAA "123" and
                ' identifier "X" give "eDAAINTERNO-123-X" & EXT; an empty NDAA gives
                ' "eDAAINTERNO--X" & EXT.
                Case enumEMCSGrabarAduanetTipoFichero.DAAInternoCambioDestino
                    If Length(data.MessageIdentifierOrigen) > 0 Then
                        resultado.MessageIdentifier = data.MessageIdentifierOrigen
                    Else
                        resultado.MessageIdentifier = Format(Now(), ETIQ_General.FORMATO_FECHA_ID)
                    End If
                    resultado.NombreFichero = "eDAAINTERNO-" & data.NDAA & "-" & resultado.MessageIdentifier & strError & ETIQ_General.EXT

                ' Same pattern as the case above with the "eDAAF3-" prefix, so NDAA must be set on
                ' the input for the name to carry it.
                Case enumEMCSGrabarAduanetTipoFichero.DAAIntracomunitarioLineasExpedientesLM
                    If Length(data.MessageIdentifierOrigen) > 0 Then
                        resultado.MessageIdentifier = data.MessageIdentifierOrigen
                    Else
                        resultado.MessageIdentifier = Format(Now(), ETIQ_General.FORMATO_FECHA_ID)
                    End If
                    resultado.NombreFichero = "eDAAF3-" & data.NDAA & "-" & resultado.MessageIdentifier & strError & ETIQ_General.EXT

                ' ETIQ_General.CANCEL_DAA takes the place of the "-" between NDAA and the
                ' identifier, which keeps cancellation names apart from the plain "eDAAINTERNO-"
                ' names built from the same NDAA.
                Case enumEMCSGrabarAduanetTipoFichero.CancelacionDAAInterno
                    If Length(data.MessageIdentifierOrigen) > 0 Then
                        resultado.MessageIdentifier = data.MessageIdentifierOrigen
                    Else
                        resultado.MessageIdentifier = Format(Now(), ETIQ_General.FORMATO_FECHA_ID)
                    End If
                    resultado.NombreFichero = "eDAAINTERNO-" & data.NDAA & ETIQ_General.CANCEL_DAA & resultado.MessageIdentifier & strError & ETIQ_General.EXT

                Case enumEMCSGrabarAduanetTipoFichero.CancelacionDAAIntracomunitarioLineasExpedientesLM
                    If Length(data.MessageIdentifierOrigen) > 0 Then
                        resultado.MessageIdentifier = data.MessageIdentifierOrigen
                    Else
                        resultado.MessageIdentifier = Format(Now(), ETIQ_General.FORMATO_FECHA_ID)
                    End If
                    resultado.NombreFichero = "eDAAF3-" & data.NDAA & ETIQ_General.CANCEL_DAA & resultado.MessageIdentifier & strError & ETIQ_General.EXT

                ' ETIQ_General.PERDIDASEXCESOS_DAA sits between NDAA and the identifier, in the
                ' same position that CANCEL_DAA takes for cancellations.
                Case enumEMCSGrabarAduanetTipoFichero.PerdidasExcesosIntracomunitarioLineasExpedientesLM
                    If Length(data.MessageIdentifierOrigen) > 0 Then
                        resultado.MessageIdentifier = data.MessageIdentifierOrigen
                    Else
                        resultado.MessageIdentifier = Format(Now(), ETIQ_General.FORMATO_FECHA_ID)
                    End If
                    resultado.NombreFichero = "eDAAF3-" & data.NDAA & ETIQ_General.PERDIDASEXCESOS_DAA & resultado.MessageIdentifier & strError & ETIQ_General.EXT


                ' Shares the "eDAAINTERNO-" prefix with the internal DAA and cancellation cases;
                ' only the CAMBIODEST_DAA separator tells the three apart.
                Case enumEMCSGrabarAduanetTipoFichero.CambioDestinoDAAInterno
                    If Length(data.MessageIdentifierOrigen) > 0 Then
                        resultado.MessageIdentifier = data.MessageIdentifierOrigen
                    Else
                        resultado.MessageIdentifier = Format(Now(), ETIQ_General.FORMATO_FECHA_ID)
                    End If
                    resultado.NombreFichero = "eDAAINTERNO-" & data.NDAA & ETIQ_General.CAMBIODEST_DAA & resultado.MessageIdentifier & strError & ETIQ_General.EXT

                Case enumEMCSGrabarAduanetTipoFichero.CambioDestinoDAAIntracomunitarioLineasExpedientesLM
                    If Length(data.MessageIdentifierOrigen) > 0 Then
                        resultado.MessageIdentifier = data.MessageIdentifierOrigen
                    Else
                        resultado.MessageIdentifier = Format(Now(), ETIQ_General.FORMATO_FECHA_ID)
                    End If
                    resultado.NombreFichero = "eDAAF3-" & data.NDAA & ETIQ_General.CAMBIODEST_DAA & resultado.MessageIdentifier & strError & ETIQ_General.EXT

            End Select

        End If

        Return resultado

    End Function

    ''' <summary>
    ''' Input for GetNombreFichero. AEATError and NDAA are not in the constructor, so they stay
    ''' False and Nothing unless set as fields afterwards.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetNombreFichero
        Public TipoFichero As enumEMCSGrabarAduanetTipoFichero
        Public Respuesta As Boolean
        Public NombreFicheroOrigen As String
        Public MessageIdentifierOrigen As String
        Public AEATError As Boolean
        Public NDAA As String

        Public Sub New(ByVal TipoFichero As enumEMCSGrabarAduanetTipoFichero, Optional ByVal Respuesta As Boolean = False, Optional ByVal NombreFicheroOrigen As String = "", Optional ByVal MessageIdentifierOrigen As String = "")
            Me.TipoFichero = TipoFichero
            Me.Respuesta = Respuesta
            Me.NombreFicheroOrigen = NombreFicheroOrigen
            Me.MessageIdentifierOrigen = MessageIdentifierOrigen
        End Sub
    End Class
    ''' <summary>
    ''' Output of GetNombreFichero; both fields stay Nothing when an answer file is requested
    ''' without an origin name and GenerateError returns.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetNombreFicheroResult
        Public NombreFichero As String
        Public MessageIdentifier As String
    End Class

#End Region

#Region "Tipos de Documentos"

    ''' <summary>
    ''' Looks up the country through the ListaISOPaises instance held by services; the result is
    ''' whatever its GetPais returns for the given ISO code.
    ''' </summary>
    <Task()> Public Shared Function GetIDPaisDesdeISO(ByVal CodigoISOPais As String, ByVal services As ServiceProvider) As String

        Dim oLISOPaise As ListaISOPaises = services.GetService(Of ListaISOPaises)()
        Return oLISOPaise.GetPais(CodigoISOPais)

    End Function

    ''' <summary>
    ''' Only the first row of the company data is checked, for a non-empty Cif and DescEmpresa. The
    ''' empty-table branch has no Return, so if control passes GenerateError there the function
    ''' yields False, the Boolean default.
    ''' </summary>
    <Task()> Public Shared Function ValidarDatosEmpresa(ByVal dtDatosEmpresa As DataTable, ByVal services As ServiceProvider) As Boolean

        If Not dtDatosEmpresa Is Nothing AndAlso dtDatosEmpresa.Rows.Count > 0 Then

            If Length(dtDatosEmpresa.Rows(0)("Cif")) = 0 Then ApplicationService.GenerateError("Debe indicar el NIF del Declarante en Datos Empresa.")

            If Length(dtDatosEmpresa.Rows(0)("DescEmpresa")) = 0 Then ApplicationService.GenerateError("Debe indicar el Nombre del Declarante en Datos Empresa.")

            Return True

        Else

            ApplicationService.GenerateError("Debe indicar los Datos del Declarante en Datos Empresa.")

        End If

    End Function


    ''' <summary>
    ''' Splits a document number into a three-character type code and the rest. Example: "ABC12345"
    ''' gives type "ABC" and number "12345" when "ABC" is a configured IDCodigo, otherwise type
    ''' "OTR" with the whole "ABC12345" as the number. A number of three characters or fewer returns
    ''' a DataTipoDocumento whose fields are both Nothing.
    ''' </summary>
    <Task()> Public Shared Function GetTipoDocumento(ByVal NumeroDocumento As String, ByVal services As ServiceProvider) As DataTipoDocumento

        Dim data As New DataTipoDocumento

        Dim Dim_Num_tipo As Integer = 3

        ' The first test is implied by the second: any length above three is also above zero.
        If Length(NumeroDocumento) > 0 AndAlso Length(NumeroDocumento) > Dim_Num_tipo Then

            Dim strTipo As String
            Dim strIdentificador As String

            strTipo = Left(NumeroDocumento, Dim_Num_tipo)
            strIdentificador = Right(NumeroDocumento, Length(NumeroDocumento) - Dim_Num_tipo)


            ' Every call reads the EMCS codes table again, filtered to the document-type entries.
            Dim dtTiposDocumentos As DataTable = New EMCSCodigos().Filter(New FilterItem("TipoCodigo", TipoEMCSCodigo.TipoDocumentoEMCS))

            If dtTiposDocumentos.Rows.Count > 0 Then

                ' The late-bound comparison of the IDCodigo value with strTipo follows Option
                ' Compare Text, so "abc" matches a configured "ABC", while strTipo keeps the
                ' caller's casing.
                Dim oList As List(Of DataRow) = (From c As DataRow In dtTiposDocumentos.AsEnumerable() Where c("IDCodigo") = strTipo Select c).ToList()

                If oList Is Nothing OrElse oList.Count = 0 Then

                    ' An unknown prefix is not split off: the type becomes "OTR" and the full
                    ' original number is kept as the identifier.
                    strTipo = "OTR"
                    strIdentificador = NumeroDocumento

                End If

            Else

                ' An empty code table is reported as missing configuration rather than falling
                ' back to "OTR".
                ApplicationService.GenerateError("No se han configurado en la tablas de Códigos EMCS, los Tipos de Documentos.")

            End If

            data.IDTipoDocumento = strTipo
            data.NDocumento = strIdentificador

        End If

        Return data

    End Function

    <Serializable()> _
    Public Class DataTipoDocumento
        Public IDTipoDocumento As String
        Public NDocumento As String
    End Class

#End Region

#Region "Validar Datos"

    ''' <summary>
    ''' Input for ValidarDatosDAACertifRecepcion: the DAA table, read at its first row only, and the
    ''' send type that selects which consignee column is checked.
    ''' </summary>
    <Serializable()> _
    Public Class DataValidarDatosDAA

        Public dtDAA As DataTable
        Public TipoEnvio As BdgDAACabecera.enumTipoEnvioDAA

        Public Sub New(ByVal dtDAA As DataTable, ByVal TipoEnvio As BdgDAACabecera.enumTipoEnvioDAA)

            Me.dtDAA = dtDAA
            Me.TipoEnvio = TipoEnvio

        End Sub

    End Class

    ''' <summary>
    ''' Always requires the ARC, then checks the consignee SYNOLOR according to the send type. Send
    ''' types other than the two listed get only the ARC check.
    ''' </summary>
    <Task()> Public Shared Function ValidarDatosDAACertifRecepcion(ByVal data As DataValidarDatosDAA, ByVal services As ServiceProvider) As Boolean

        If Not data.dtDAA Is Nothing AndAlso data.dtDAA.Rows.Count > 0 Then

            If Length(data.dtDAA.Rows(0)("AadReferenceCode")) = 0 Then
                ApplicationService.GenerateError("El DAA {0} no tiene un ARC.", Quoted(data.dtDAA.Rows(0)("NDAA")))
            End If

            Select Case data.TipoEnvio

                ' For eRcCRINTRA the consignee SYNOLOR is read from DestinatarioSynolor, and for eRcCRINT
                ' from ConsigneeTraderid. The row must carry the column that belongs to its own
                ' send type.
                Case BdgDAACabecera.enumTipoEnvioDAA.eRcCRINTRA

                    If Length(data.dtDAA.Rows(0)("DestinatarioSynolor")) = 0 Then
                        ApplicationService.GenerateError("El DAA {0} no tiene un SYNOLOR destinatario.", Quoted(data.dtDAA.Rows(0)("NDAA")))
                    End If

                Case BdgDAACabecera.enumTipoEnvioDAA.eRcCRINT

                    If Length(data.dtDAA.Rows(0)("ConsigneeTraderid")) = 0 Then
                        ApplicationService.GenerateError("El DAA {0} no tiene un SYNOLOR destinatario.", Quoted(data.dtDAA.Rows(0)("NDAA")))
                    End If

            End Select

        Else

            ApplicationService.GenerateError("El DAA no se encuenta en el sistema.")

        End If

        ' True comes back on every path that gets past GenerateError, so the Boolean never reports
        ' a failed check; failures surface only through GenerateError.
        Return True

    End Function

    ''' <summary>
    ''' Checks the first row of an internal DAA header for each required field, one check after
    ''' another, calling GenerateError with the matching message when a field is empty. Text fields
    ''' pass when Length is above zero; date and time fields are read through Nz, and the
    ''' destination type and transport organizer values switch extra groups of fields on.
    ''' </summary>
    <Task()> Public Shared Function ValidarDatosDAAInternoCabecera(ByVal dtDAA As DataTable, ByVal services As ServiceProvider) As Boolean

        If Not dtDAA Is Nothing AndAlso dtDAA.Rows.Count > 0 Then

            If Length(dtDAA.Rows(0)("EmisorMensaje")) = 0 Then ApplicationService.GenerateError("Debe indicar el CIF del Emisor del Mensaje.")

            If Length(dtDAA.Rows(0)("NombreEmisor")) = 0 Then ApplicationService.GenerateError("Debe indicar el Nombre del Emisor del Mensaje.")

            ' Nz maps DBNull to Date.MinValue, so a null value and a stored minimum date are both
            ' treated as missing.
            If Nz(dtDAA.Rows(0)("FechaPreparacion"), Date.MinValue) = Date.MinValue Then ApplicationService.GenerateError("Debe indicar la Fecha de Preparación del Mensaje.")

            If Nz(dtDAA.Rows(0)("HoraPreparacion"), Date.MinValue) = Date.MinValue Then ApplicationService.GenerateError("Debe indicar la Hora de Preparación del Mensaje.")

            If Length(dtDAA.Rows(0)("IdentificadorMensaje")) = 0 Then ApplicationService.GenerateError("Debe indicar el Identificador del Mensaje.")

            If Length(dtDAA.Rows(0)("ExpedidorNif")) = 0 Then ApplicationService.GenerateError("Debe indicar el NIF del Expedidor (1a).")

            If Length(dtDAA.Rows(0)("ExpedidorNombre")) = 0 Then ApplicationService.GenerateError("Debe indicar el Nombre del Expedidor (1b).")

            If Length(dtDAA.Rows(0)("ExpedidorSYNOLOR")) = 0 Then ApplicationService.GenerateError("Debe indicar el SYNOLOR del Expedidor (1c).")

            If Length(dtDAA.Rows(0)("DatosExpedicionTipoOrigen")) = 0 Then ApplicationService.GenerateError("Debe indicar el Tipo Origen de la Expedición (2a).")

            If Length(dtDAA.Rows(0)("DatosExpedicionNReferenciaLocal")) = 0 Then ApplicationService.GenerateError("Debe indicar el Nº Referencia Local de la Expedición (2b).")

            If Length(dtDAA.Rows(0)("DatosExpedicionRegimenFiscal")) = 0 Then ApplicationService.GenerateError("Debe indicar el Regimen Fiscal de la Expedición (2c).")

            If Nz(dtDAA.Rows(0)("DatosExpedicionFechaExpedicion"), Date.MinValue) = Date.MinValue Then ApplicationService.GenerateError("Debe indicar la Fecha de Expedición (2f).")

            If Nz(dtDAA.Rows(0)("DatosExpedicionHoraExpedicion"), Date.MinValue) = Date.MinValue Then ApplicationService.GenerateError("Debe indicar la Hora de Expedición (2g).")

            If Length(dtDAA.Rows(0)("DatosExpedicionAutoridadFiscal")) = 0 Then ApplicationService.GenerateError("Debe indicar la Autoridad Fiscal de la Expedición (2i).")

            ' The destination type is checked as required here, and the blocks below then compare
            ' its raw value with the text codes "01" to "03".
            If Length(dtDAA.Rows(0)("DestinatarioTipoDestinoInterno")) = 0 Then ApplicationService.GenerateError("Debe indicar el Tipo Destino del destinatario (4a).")

            ' The internal destination type decides the consignee fields. Codes 01 and 02 need the
            ' NIF, codes 01 to 03 need the name, and code 01 needs the SYNOLOR. Codes 02 and 03 need
            ' the delivery place, and code 03 also needs the export customs office and country.
            ' Any other code gets only the common checks.
            If dtDAA.Rows(0)("DestinatarioTipoDestinoInterno") = "01" _
                    Or dtDAA.Rows(0)("DestinatarioTipoDestinoInterno") = "02" Then

                If Length(dtDAA.Rows(0)("DestinatarioNIF")) = 0 Then ApplicationService.GenerateError("Debe indicar el NIF del destinatario (4b).")

            End If

            If dtDAA.Rows(0)("DestinatarioTipoDestinoInterno") = "01" _
                    Or dtDAA.Rows(0)("DestinatarioTipoDestinoInterno") = "02" _
                    Or dtDAA.Rows(0)("DestinatarioTipoDestinoInterno") = "03" Then

                If Length(dtDAA.Rows(0)("DestinatarioNombre")) = 0 Then ApplicationService.GenerateError("Debe indicar el Nombre del destinatario (4c).")

            End If

            If dtDAA.Rows(0)("DestinatarioTipoDestinoInterno") = "01" Then

                If Length(dtDAA.Rows(0)("DestinatarioSYNOLOR")) = 0 Then ApplicationService.GenerateError("Debe indicar el SYNOLOR del destinatario (4d).")

            End If

            If dtDAA.Rows(0)("DestinatarioTipoDestinoInterno") = "02" _
                    Or dtDAA.Rows(0)("DestinatarioTipoDestinoInterno") = "03" Then

                If Length(dtDAA.Rows(0)("DestinatarioLugarEntrega")) = 0 Then ApplicationService.GenerateError("Debe indicar el Lugar de Entrega del destinatario (4e).")

            End If

            If dtDAA.Rows(0)("DestinatarioTipoDestinoInterno") = "03" Then

                If Length(dtDAA.Rows(0)("DatosExportacionAduana")) = 0 Then ApplicationService.GenerateError("Debe indicar la Aduana de la Exportación (5a).")

                If Length(dtDAA.Rows(0)("DatosExportacionPaisDestino")) = 0 Then ApplicationService.GenerateError("Debe indicar el país destino de la Exportación (5b).")

            End If

            If Length(dtDAA.Rows(0)("ModoTransporte")) = 0 Then ApplicationService.GenerateError("Debe indicar el Modo Transporte (7a).")

            If Length(dtDAA.Rows(0)("DuracionTransporte")) = 0 Then ApplicationService.GenerateError("Debe indicar la Duración del Transporte (7b).")

            If Length(dtDAA.Rows(0)("OrganizadorTransporte")) = 0 Then ApplicationService.GenerateError("Debe indicar el Organizador del Transporte (7c).")

            ' Only the text values "3" and "4" require the organizer's full details (8a to 8f);
            ' any other value, including "03", skips the block.
            If dtDAA.Rows(0)("OrganizadorTransporte") = "3" _
                    Or dtDAA.Rows(0)("OrganizadorTransporte") = "4" Then

                If Length(dtDAA.Rows(0)("OrganizadorTransportePais")) = 0 Then ApplicationService.GenerateError("Debe indicar el País del Organizador del Transporte (8a).")

                If Length(dtDAA.Rows(0)("OrganizadorTransporteNIF")) = 0 Then ApplicationService.GenerateError("Debe indicar el NIF del Organizador del Transporte (8b).")

                If Length(dtDAA.Rows(0)("OrganizadorTransporteNombre")) = 0 Then ApplicationService.GenerateError("Debe indicar el Nombre del Organizador del Transporte (8c).")

                If Length(dtDAA.Rows(0)("OrganizadorTransporteDireccion")) = 0 Then ApplicationService.GenerateError("Debe indicar la dirección del Organizador del Transporte (8d).")

                If Length(dtDAA.Rows(0)("OrganizadorTransportePoblacion")) = 0 Then ApplicationService.GenerateError("Debe indicar la población del Organizador del Transporte (8e).")

                If Length(dtDAA.Rows(0)("OrganizadorTransporteCodigoPostal")) = 0 Then ApplicationService.GenerateError("Debe indicar el Código Postal del Organizador del Transporte (8f).")

            End If

            ' The three food-authority fields are all-or-nothing. Example: only
            ' CodigoAutoridadExpedicion filled gives a count of 1 and an error; none filled gives
            ' 0 and all three give 3, and both pass.
            Dim IntNumeroCamposInformados As Integer

            If Length(dtDAA.Rows(0)("CodigoAutoridadExpedicion")) > 0 Then IntNumeroCamposInformados += 1
            If Length(dtDAA.Rows(0)("CodigoAutoridadDestino")) > 0 Then IntNumeroCamposInformados += 1
            If Length(dtDAA.Rows(0)("AutoridadAgroalimentariaCesionInformacion")) > 0 Then IntNumeroCamposInformados += 1

            If IntNumeroCamposInformados > 0 AndAlso IntNumeroCamposInformados < 3 Then ApplicationService.GenerateError("Debe indicar TODOS los campos de Autoridad Agroalimentaria.")

        Else

            ApplicationService.GenerateError("El DAA no se encuenta en el sistema.")

        End If

        Return True

    End Function

    ''' <summary>
    ''' Checks one internal DAA line. A Nothing row is skipped and still returns True. Cantidad and
    ''' PesoBruto go through Nz with 0, so both null and zero are rejected, while a negative value
    ''' passes.
    ''' </summary>
    <Task()> Public Shared Function ValidarDatosDAAInternoLinea(ByVal drDAALinea As DataRow, ByVal services As ServiceProvider) As Boolean

        If Not drDAALinea Is Nothing Then

            If Length(drDAALinea("NumeroPartida")) = 0 Then ApplicationService.GenerateError("Debe indicar el Número de Partida en las líneas.")

            If Length(drDAALinea("Epigrafe")) = 0 Then ApplicationService.GenerateError("Debe indicar el Epigrafe del Producto en las líneas.")

            If Length(drDAALinea("CodigoNc")) = 0 Then ApplicationService.GenerateError("Debe indicar el Código NC en las líneas.")

            If Nz(drDAALinea("Cantidad"), 0) = 0 Then ApplicationService.GenerateError("Debe indicar una Cantidad en las líneas.")

            If Length(drDAALinea("Unidad")) = 0 Then ApplicationService.GenerateError("Debe indicar una Unidad en las líneas.")

            If Nz(drDAALinea("PesoBruto"), 0) = 0 Then ApplicationService.GenerateError("Debe indicar un Peso Bruto en las líneas.")

        End If

        Return True

    End Function

    ''' <summary>
    ''' Checks an internal cancellation: message metadata, the ARC read from a column named "ARC"
    ''' rather than AadReferenceCode, and a cancellation reason.
    ''' </summary>
    <Task()> Public Shared Function ValidarDatosCancelacionDAAInterno(ByVal dtDAA As DataTable, ByVal services As ServiceProvider) As Boolean

        If Not dtDAA Is Nothing AndAlso dtDAA.Rows.Count > 0 Then

            If Length(dtDAA.Rows(0)("EmisorMensaje")) = 0 Then ApplicationService.GenerateError("Debe indicar el CIF del Emisor del Mensaje.")

            If Length(dtDAA.Rows(0)("NombreEmisor")) = 0 Then ApplicationService.GenerateError("Debe indicar el Nombre del Emisor del Mensaje.")

            If Nz(dtDAA.Rows(0)("FechaPreparacion"), Date.MinValue) = Date.MinValue Then ApplicationService.GenerateError("Debe indicar la Fecha de Preparación del Mensaje.")

            If Nz(dtDAA.Rows(0)("HoraPreparacion"), Date.MinValue) = Date.MinValue Then ApplicationService.GenerateError("Debe indicar la Hora de Preparación del Mensaje.")

            If Length(dtDAA.Rows(0)("IdentificadorMensaje")) = 0 Then ApplicationService.GenerateError("Debe indicar el Identificador del Mensaje.")

            If Length(dtDAA.Rows(0)("ARC")) = 0 Then ApplicationService.GenerateError("El DAA {0} no tiene un ARC.", Quoted(dtDAA.Rows(0)("NDAA")))

            If Length(dtDAA.Rows(0)("CodigoRazonCancelacion")) = 0 Then ApplicationService.GenerateError("Debe indicar la Razón de la Cancelación.")

        Else

            ApplicationService.GenerateError("No hay datos para cancelar el DAA.")

        End If

        Return True

    End Function

    ''' <summary>
    ''' Checks the first row of an EU DAA header: message metadata, the consignor, an origin block
    ''' chosen by OriginTypeCode, dispatch data, destination blocks chosen by DestinationTypeCode,
    ''' and then the office, guarantor and transport fields.
    ''' </summary>
    <Task()> Public Shared Function ValidarDatosDAAIntracomunitarioCabecera(ByVal dtDAA As DataTable, ByVal services As ServiceProvider) As Boolean

        If Not dtDAA Is Nothing AndAlso dtDAA.Rows.Count > 0 Then

            If Length(dtDAA.Rows(0)("SubmissionMessageType")) = 0 Then ApplicationService.GenerateError("Debe indicar el Tipo de Información.")

            If Length(dtDAA.Rows(0)("language")) = 0 Then ApplicationService.GenerateError("Debe indicar el Lenguaje de Grupos.")

            If Length(dtDAA.Rows(0)("MessageSender")) = 0 Then ApplicationService.GenerateError("Debe indicar el CIF del Emisor del Mensaje.")

            If Length(dtDAA.Rows(0)("NombreSender")) = 0 Then ApplicationService.GenerateError("Debe indicar el Nombre del Emisor del Mensaje.")

            If Nz(dtDAA.Rows(0)("DateOfPreparation"), Date.MinValue) = Date.MinValue Then ApplicationService.GenerateError("Debe indicar la Fecha de Preparación del Mensaje.")

            If Nz(dtDAA.Rows(0)("TimeOfPreparation"), Date.MinValue) = Date.MinValue Then ApplicationService.GenerateError("Debe indicar la Hora de Preparación del Mensaje.")

            If Length(dtDAA.Rows(0)("MessageIdentifier")) = 0 Then ApplicationService.GenerateError("Debe indicar el Identificador del Mensaje.")

            If Length(dtDAA.Rows(0)("ConsignorTraderExciseNumber")) = 0 Then ApplicationService.GenerateError("Debe indicar el SYNOLOR del Expedidor (2a).")

            If Length(dtDAA.Rows(0)("ConsignorTraderName")) = 0 Then ApplicationService.GenerateError("Debe indicar el Nombre del Expedidor (2b).")

            If Length(dtDAA.Rows(0)("ConsignorStreetName")) = 0 Then ApplicationService.GenerateError("Debe indicar la Dirección del Expedidor (2c).")

            If Length(dtDAA.Rows(0)("ConsignorPostCode")) = 0 Then ApplicationService.GenerateError("Debe indicar el Cod. Postal del Expedidor (2e).")

            If Length(dtDAA.Rows(0)("ConsignorCity")) = 0 Then ApplicationService.GenerateError("Debe indicar la Población del Expedidor (2f).")

            ' OriginTypeCode "1" requires the place-of-dispatch block (3a to 3f) and "2" the
            ' import office and a DUA; any other non-empty value adds no further check.
            If Length(dtDAA.Rows(0)("OriginTypeCode")) = 0 Then
                ApplicationService.GenerateError("Debe indicar el Tipo de Origen (9d)")
            Else

                If dtDAA.Rows(0)("OriginTypeCode") = "1" Then

                    If Length(dtDAA.Rows(0)("ReferenceOfTaxWarehouse")) = 0 Then ApplicationService.GenerateError("Debe indicar el SYNOLOR del Lugar de Expedición (3a).")

                    If Length(dtDAA.Rows(0)("PlaceOfDispathTraderName")) = 0 Then ApplicationService.GenerateError("Debe indicar el nombre del Expedidor (3b).")

                    If Length(dtDAA.Rows(0)("PlaceOfDispathStreetName")) = 0 Then ApplicationService.GenerateError("Debe indicar la dirección del Lugar de Expedición (3c).")

                    If Length(dtDAA.Rows(0)("PlaceOfDispathPostcode")) = 0 Then ApplicationService.GenerateError("Debe indicar el código postal del Lugar de Expedición (3e).")

                    If Length(dtDAA.Rows(0)("PlaceOfDispathCity")) = 0 Then ApplicationService.GenerateError("Debe indicar la población del Lugar de Expedición (3f).")

                ElseIf dtDAA.Rows(0)("OriginTypeCode") = "2" Then

                    If Length(dtDAA.Rows(0)("ReferenceNumberImportOffice")) = 0 Then ApplicationService.GenerateError("Debe indicar la Oficina de Importación (4a).")

                    ' Only the first DUA column, DuaImportacion01, is checked, so one DUA number
                    ' is enough to pass.
                    If Length(dtDAA.Rows(0)("DuaImportacion01")) = 0 Then ApplicationService.GenerateError("Debe indicar al menos un número de DUA.")

                End If

            End If

            If Length(dtDAA.Rows(0)("InvoiceNumber")) = 0 Then ApplicationService.GenerateError("Debe indicar el Número de Factura (9b).")

            ' Dispatch date and time are checked with Length, unlike the preparation date and time
            ' above that use Nz with Date.MinValue, so any non-empty value passes here.
            If Length(dtDAA.Rows(0)("DateOfDispatch")) = 0 Then ApplicationService.GenerateError("Debe indicar la Fecha de Expedición (9e).")

            If Length(dtDAA.Rows(0)("TimeOfDispatch")) = 0 Then ApplicationService.GenerateError("Debe indicar la Hora de Expedición (9f).")

            If Length(dtDAA.Rows(0)("DestinationTypeCode")) = 0 Then ApplicationService.GenerateError("Debe indicar el Tipo de Destino (1a).")

            ' DestinationTypeCode decides which blocks are required. Codes 1 to 4 need the
            ' consignee (5a–5f). Code 1 also needs the delivery place SYNOLOR (7a). Codes 1, 2, 3 and
            ' 5 need the delivery place name (7b), and codes 2 to 5 need its address (7c–7f). Code
            ' 6 needs the customs office (8a). So code 4 asks for a consignee and a delivery
            ' address but no delivery name, and code 5 asks for a delivery place without a
            ' consignee.
            If (dtDAA.Rows(0)("DestinationTypeCode") >= 1 AndAlso dtDAA.Rows(0)("DestinationTypeCode") <= 4) Then

                If Length(dtDAA.Rows(0)("ConsigneeTraderid")) = 0 Then ApplicationService.GenerateError("Debe indicar el SYNOLOR del Destinatario (5a).")

                If Length(dtDAA.Rows(0)("ConsigneeTraderName")) = 0 Then ApplicationService.GenerateError("Debe indicar el nombre del Destinatario (5b).")

                If Length(dtDAA.Rows(0)("ConsigneeStreetName")) = 0 Then ApplicationService.GenerateError("Debe indicar la dirección del Destinatario (5c).")

                If Length(dtDAA.Rows(0)("ConsigneePostCode")) = 0 Then ApplicationService.GenerateError("Debe indicar el código postal del Destinatario (5e).")

                If Length(dtDAA.Rows(0)("ConsigneeCity")) = 0 Then ApplicationService.GenerateError("Debe indicar la población del Destinatario (5f).")


            End If

            ' Compared with the Integer 1, so the column value is converted to a number by late
            ' binding; a text value "01" therefore also counts as 1.
            If dtDAA.Rows(0)("DestinationTypeCode") = 1 Then

                If Length(dtDAA.Rows(0)("DeliveryPlaceTraderid")) = 0 Then ApplicationService.GenerateError("Debe indicar el SYNOLOR del Lugar de Entrega (7a).")

            End If

            ' Excluding 4 inside the range 1 to 5 leaves codes 1, 2, 3 and 5.
            If dtDAA.Rows(0)("DestinationTypeCode") <> 4 AndAlso dtDAA.Rows(0)("DestinationTypeCode") >= 1 AndAlso dtDAA.Rows(0)("DestinationTypeCode") <= 5 Then

                If Length(dtDAA.Rows(0)("DeliveryPlaceTraderName")) = 0 Then ApplicationService.GenerateError("Debe indicar el nombre del Destinatario del Lugar de Entrega(7b).")

            End If

            If dtDAA.Rows(0)("DestinationTypeCode") >= 2 AndAlso dtDAA.Rows(0)("DestinationTypeCode") <= 5 Then

                If Length(dtDAA.Rows(0)("DeliveryPlaceStreetName")) = 0 Then ApplicationService.GenerateError("Debe indicar la dirección del Lugar de Entrega (7c).")

                If Length(dtDAA.Rows(0)("DeliveryPlacePostCode")) = 0 Then ApplicationService.GenerateError("Debe indicar el código postal del Lugar de Entrega (7e).")

                If Length(dtDAA.Rows(0)("DeliveryPlaceCity")) = 0 Then ApplicationService.GenerateError("Debe indicar la población del Lugar de Entrega (7f).")

            End If

            ' The office at the place of dispatch is required for every destination type.
            If Length(dtDAA.Rows(0)("OfficeReferenceNumber")) = 0 Then ApplicationService.GenerateError("Debe indicar la Oficina en el Lugar de Expedición (10a).")

            ' Compared with the text "6", unlike the numeric comparisons above, so the outcome
            ' follows the late-bound rules for the column's stored type.
            If dtDAA.Rows(0)("DestinationTypeCode") = "6" Then

                If Length(dtDAA.Rows(0)("CustomsOfficeReferenceNumber")) = 0 Then ApplicationService.GenerateError("Debe indicar la Oficina en el Lugar de Entrega (8a).")

            End If

            If Length(dtDAA.Rows(0)("GuarantorTypeCode")) = 0 Then ApplicationService.GenerateError("Debe indicar el Tipo de Garante (11a).")

            If Length(dtDAA.Rows(0)("TransportModeCode")) = 0 Then ApplicationService.GenerateError("Debe indicar el Modo Transporte (13a).")

            If Length(dtDAA.Rows(0)("JourneyTime")) = 0 Then ApplicationService.GenerateError("Debe indicar la Duración del Transporte (1b).")

            If Length(dtDAA.Rows(0)("TransportArrangement")) = 0 Then ApplicationService.GenerateError("Debe indicar el Organizador del Transporte (1c).")


        Else

            ApplicationService.GenerateError("El DAA no se encuenta en el sistema.")

        End If

        Return True

    End Function

    ''' <summary>
    ''' Checks one EU DAA line. A Nothing row is skipped and returns True. Quantity and GrossWeight
    ''' are rejected when null or zero through Nz, whereas NetWeight is checked only through Length.
    ''' </summary>
    <Task()> Public Shared Function ValidarDatosDAAIntracomunitarioLinea(ByVal drDAALinea As DataRow, ByVal services As ServiceProvider) As Boolean

        If Not drDAALinea Is Nothing Then

            If Length(drDAALinea("BodyRecordUniqueReference")) = 0 Then ApplicationService.GenerateError("Debe indicar el Número de Partida en las líneas.")

            If Length(drDAALinea("ExciseProductCode")) = 0 Then ApplicationService.GenerateError("Debe indicar el Código de Producto en las líneas.")

            If Length(drDAALinea("EpigrafeProducto")) = 0 Then ApplicationService.GenerateError("Debe indicar el Epigrafe del Producto en las líneas.")

            If Length(drDAALinea("CnCode")) = 0 Then ApplicationService.GenerateError("Debe indicar el Código NC en las líneas.")

            If Nz(drDAALinea("Quantity"), 0) = 0 Then ApplicationService.GenerateError("Debe indicar una Cantidad en las líneas.")

            If Length(drDAALinea("NetWeight")) = 0 Then ApplicationService.GenerateError("Debe indicar un Peso Neto en las líneas.")

            If Nz(drDAALinea("GrossWeight"), 0) = 0 Then ApplicationService.GenerateError("Debe indicar un Peso Bruto en las líneas.")

        End If

        Return True

    End Function

    ''' <summary>
    ''' Checks an EU cancellation: message metadata without the SubmissionMessageType check the
    ''' header has, the ARC from AadReferenceCode, and a cancellation reason.
    ''' </summary>
    <Task()> Public Shared Function ValidarDatosCancelacionDAAIntracomunitario(ByVal dtDAA As DataTable, ByVal services As ServiceProvider) As Boolean

        If Not dtDAA Is Nothing AndAlso dtDAA.Rows.Count > 0 Then

            If Length(dtDAA.Rows(0)("language")) = 0 Then ApplicationService.GenerateError("Debe indicar el Lenguaje de Grupos.")

            If Length(dtDAA.Rows(0)("MessageSender")) = 0 Then ApplicationService.GenerateError("Debe indicar el CIF del Emisor del Mensaje.")

            If Length(dtDAA.Rows(0)("NombreSender")) = 0 Then ApplicationService.GenerateError("Debe indicar el Nombre del Emisor del Mensaje.")

            If Nz(dtDAA.Rows(0)("DateOfPreparation"), Date.MinValue) = Date.MinValue Then ApplicationService.GenerateError("Debe indicar la Fecha de Preparación del Mensaje.")

            If Nz(dtDAA.Rows(0)("TimeOfPreparation"), Date.MinValue) = Date.MinValue Then ApplicationService.GenerateError("Debe indicar la Hora de Preparación del Mensaje.")

            If Length(dtDAA.Rows(0)("MessageIdentifier")) = 0 Then ApplicationService.GenerateError("Debe indicar el Identificador del Mensaje.")

            If Length(dtDAA.Rows(0)("AadReferenceCode")) = 0 Then ApplicationService.GenerateError("El DAA {0} no tiene un ARC.", Quoted(dtDAA.Rows(0)("NDAA")))

            If Length(dtDAA.Rows(0)("CancellationReasonCode")) = 0 Then ApplicationService.GenerateError("Debe indicar la Razón de la Cancelación.")

        Else

            ApplicationService.GenerateError("No hay datos para cancelar el DAA.")

        End If

        Return True

    End Function

    ''' <summary>
    ''' Checks an EU shortages/excesses message: message metadata, the ARC, a sequence number, and
    ''' an analysis date that must not be null or Date.MinValue.
    ''' </summary>
    <Task()> Public Shared Function ValidarDatosPerdidasExcesosDAAIntracomunitario(ByVal dtDAA As DataTable, ByVal services As ServiceProvider) As Boolean

        If Not dtDAA Is Nothing AndAlso dtDAA.Rows.Count > 0 Then

            If Length(dtDAA.Rows(0)("language")) = 0 Then ApplicationService.GenerateError("Debe indicar el Lenguaje de Grupos.")

            If Length(dtDAA.Rows(0)("MessageSender")) = 0 Then ApplicationService.GenerateError("Debe indicar el CIF del Emisor del Mensaje.")

            If Length(dtDAA.Rows(0)("NombreSender")) = 0 Then ApplicationService.GenerateError("Debe indicar el Nombre del Emisor del Mensaje.")

            If Nz(dtDAA.Rows(0)("DateOfPreparation"), Date.MinValue) = Date.MinValue Then ApplicationService.GenerateError("Debe indicar la Fecha de Preparación del Mensaje.")

            If Nz(dtDAA.Rows(0)("TimeOfPreparation"), Date.MinValue) = Date.MinValue Then ApplicationService.GenerateError("Debe indicar la Hora de Preparación del Mensaje.")

            If Length(dtDAA.Rows(0)("MessageIdentifier")) = 0 Then ApplicationService.GenerateError("Debe indicar el Identificador del Mensaje.")

            If Length(dtDAA.Rows(0)("AadReferenceCode")) = 0 Then ApplicationService.GenerateError("El DAA {0} no tiene un ARC.", Quoted(dtDAA.Rows(0)("NDAA")))

            If Length(dtDAA.Rows(0)("SequenceNumber")) = 0 Then ApplicationService.GenerateError("Debe indicar el NºSecuencia de Pérdidas/Excesos.")

            If Nz(dtDAA.Rows(0)("DateOfAnalysis"), Date.MinValue) = Date.MinValue Then ApplicationService.GenerateError("Debe indicar la Fecha de Análisis.")

        Else

            ApplicationService.GenerateError("No hay datos para cancelar el DAA.")

        End If

        Return True

    End Function

    ''' <summary>
    ''' Checks an internal change of destination: message metadata, the ARC in DocumentoArc, and the
    ''' new consignee's tax regime and destination type plus the new transport mode, duration and
    ''' organizer.
    ''' </summary>
    <Task()> Public Shared Function ValidarDatosCambioDestinoDAAInterno(ByVal dtDAA As DataTable, ByVal services As ServiceProvider) As Boolean

        If Not dtDAA Is Nothing AndAlso dtDAA.Rows.Count > 0 Then

            If Length(dtDAA.Rows(0)("EmisorMensaje")) = 0 Then ApplicationService.GenerateError("Debe indicar el CIF del Emisor del Mensaje.")

            If Length(dtDAA.Rows(0)("NombreEmisor")) = 0 Then ApplicationService.GenerateError("Debe indicar el Nombre del Emisor del Mensaje.")

            If Nz(dtDAA.Rows(0)("FechaPreparacion"), Date.MinValue) = Date.MinValue Then ApplicationService.GenerateError("Debe indicar la Fecha de Preparación del Mensaje.")

            If Nz(dtDAA.Rows(0)("HoraPreparacion"), Date.MinValue) = Date.MinValue Then ApplicationService.GenerateError("Debe indicar la Hora de Preparación del Mensaje.")

            If Length(dtDAA.Rows(0)("IdentificadorMensaje")) = 0 Then ApplicationService.GenerateError("Debe indicar el Identificador del Mensaje.")

            If Length(dtDAA.Rows(0)("DocumentoArc")) = 0 Then ApplicationService.GenerateError("Debe indicar el ARC del Expedidor.")

            If Length(dtDAA.Rows(0)("NuevoDestinatarioRegimenFiscal")) = 0 Then ApplicationService.GenerateError("Debe indicar el Regimen Fiscal del Destinatario.")

            If Length(dtDAA.Rows(0)("NuevoDestinatarioTipoDestino")) = 0 Then ApplicationService.GenerateError("Debe indicar el Tipo Destino del Destinatario.")

            If Length(dtDAA.Rows(0)("NuevoTransporteModoTransporte")) = 0 Then ApplicationService.GenerateError("Debe indicar el Modo Transporte.")

            If Length(dtDAA.Rows(0)("NuevoTransporteDuracionTransporte")) = 0 Then ApplicationService.GenerateError("Debe indicar la Duración del Transporte.")

            If Length(dtDAA.Rows(0)("NuevoTransporteOrganizadorTransporte")) = 0 Then ApplicationService.GenerateError("Debe indicar el Organizador del Transporte.")

        Else

            ApplicationService.GenerateError("El DAA no se encuenta en el sistema.")

        End If

        Return True

    End Function

    ''' <summary>
    ''' Checks an EU change of destination: beyond the message metadata only the destination type is
    ''' required, with no consignee or delivery fields.
    ''' </summary>
    <Task()> Public Shared Function ValidarDatosCambioDestinoDAAIntracomunitario(ByVal dtDAA As DataTable, ByVal services As ServiceProvider) As Boolean

        If Not dtDAA Is Nothing AndAlso dtDAA.Rows.Count > 0 Then

            If Length(dtDAA.Rows(0)("SubmissionMessageType")) = 0 Then ApplicationService.GenerateError("Debe indicar el Tipo de Información (1a).")

            If Length(dtDAA.Rows(0)("language")) = 0 Then ApplicationService.GenerateError("Debe indicar el Lenguaje de Grupos.")

            If Length(dtDAA.Rows(0)("MessageSender")) = 0 Then ApplicationService.GenerateError("Debe indicar el CIF del Emisor del Mensaje.")

            If Length(dtDAA.Rows(0)("NombreSender")) = 0 Then ApplicationService.GenerateError("Debe indicar el Nombre del Emisor del Mensaje.")

            If Nz(dtDAA.Rows(0)("DateOfPreparation"), Date.MinValue) = Date.MinValue Then ApplicationService.GenerateError("Debe indicar la Fecha de Preparación del Mensaje.")

            If Nz(dtDAA.Rows(0)("TimeOfPreparation"), Date.MinValue) = Date.MinValue Then ApplicationService.GenerateError("Debe indicar la Hora de Preparación del Mensaje.")

            If Length(dtDAA.Rows(0)("MessageIdentifier")) = 0 Then ApplicationService.GenerateError("Debe indicar el Identificador del Mensaje.")

            If Length(dtDAA.Rows(0)("DestinationTypeCode")) = 0 Then ApplicationService.GenerateError("Debe indicar el Tipo Destino.")

        Else

            ApplicationService.GenerateError("El DAA no se encuenta en el sistema.")

        End If

        Return True

    End Function

#End Region

#Region "Validaciones Expertis"

    ''' <summary>
    ''' Shared input for the comparison tasks below. dtCtrl is not set by the constructor: it starts
    ''' as Nothing and the first failing task creates it, so passing the same instance through
    ''' several tasks gathers all their alert rows in one table.
    ''' </summary>
    <Serializable()> _
    Public Class DataValidacionesExpertis

        Public TipoEnvioAA As BdgDAACabecera.enumTipoEnvioDAA
        Public dtDAA As DataTable
        Public MessageIdentifierExpertis As String
        Public MessageIdentifierAEAT As String
        Public NombreFichero As String
        Public dtCtrl As DataTable

        Public Sub New(ByVal TipoEnvioAA As BdgDAACabecera.enumTipoEnvioDAA, ByVal dtDAA As DataTable, ByVal MessageIdentifierExpertis As String, ByVal MessageIdentifierAEAT As String, ByVal NombreFichero As String)
            Me.TipoEnvioAA = TipoEnvioAA
            Me.dtDAA = dtDAA
            Me.MessageIdentifierExpertis = MessageIdentifierExpertis
            Me.MessageIdentifierAEAT = MessageIdentifierAEAT
            Me.NombreFichero = NombreFichero
        End Sub

    End Class

    ''' <summary>
    ''' Adds ValorCampoTexto, the value read from the incoming message that each comparison task
    ''' checks against the stored DAA.
    ''' </summary>
    <Serializable()> _
    Public Class DataValidacionesExpertisCampoTexto
        Inherits DataValidacionesExpertis

        Public ValorCampoTexto As String

        Public Sub New(ByVal TipoEnvioAA As BdgDAACabecera.enumTipoEnvioDAA, ByVal dtDAA As DataTable, ByVal MessageIdentifierExpertis As String, ByVal MessageIdentifierAEAT As String, ByVal NombreFichero As String, ByVal ValorCampoTexto As String)
            MyBase.New(TipoEnvioAA, dtDAA, MessageIdentifierExpertis, MessageIdentifierAEAT, NombreFichero)
            Me.ValorCampoTexto = ValorCampoTexto
        End Sub

    End Class


    ''' <summary>
    ''' Compares the stored NDAA with the value read from the message. A mismatch is reported only
    ''' when both are non-empty and differ, case-insensitively under Option Compare Text; it adds an
    ''' "Expertis001" row to dtCtrl and an entry to the LogProcess errors, and returns False.
    ''' data.dtDAA must not be Nothing, and its IDDAA column must hold a Guid.
    ''' </summary>
    <Task()> Public Shared Function ValidarNumeroReferencia(ByVal data As DataValidacionesExpertisCampoTexto, ByVal services As ServiceProvider) As Boolean

        Dim boOK As Boolean = True

        If data.dtDAA.Rows.Count > 0 Then

            Dim intIDDAA As Guid = data.dtDAA.Rows(0)("IDDAA")

            If Length(data.ValorCampoTexto) > 0 AndAlso Length(data.dtDAA.Rows(0)("NDAA")) > 0 AndAlso data.dtDAA.Rows(0)("NDAA") <> data.ValorCampoTexto Then

                Dim strError As String = ParseFormatString("El NDAA del último mensaje enviado no coincide con el NDAA del mensaje leído ({0}).", data.ValorCampoTexto)

                ' The alert row records both message identifiers and the file name, stored in
                ' Fichero and FicheroProcesado alike.
                Dim objDataAlert As New DataDaaControlEMCS
                objDataAlert.IDDaaControl = Guid.NewGuid
                objDataAlert.IDDaa = intIDDAA
                objDataAlert.Fichero = data.NombreFichero
                objDataAlert.FicheroProcesado = data.NombreFichero
                objDataAlert.MessageIdentifierExpertis = data.MessageIdentifierExpertis
                objDataAlert.MessageIdentifierAEAT = data.MessageIdentifierAEAT
                objDataAlert.CodigoError = "Expertis001"
                objDataAlert.DescError = strError

                ' ObjectToDataTable turns the alert object into a one-row table whose schema is
                ' used for dtCtrl.
                Dim dt As DataTable = EMCSUtilidades.ObjectToDataTable(objDataAlert, True)

                ' Clone copies only the schema, so the first failing task gets an empty dtCtrl and
                ' ImportRow then copies the alert into it; later failures append to the same
                ' table.
                If data.dtCtrl Is Nothing Then data.dtCtrl = dt.Clone

                data.dtCtrl.ImportRow(dt.Rows(0))

                ' The LogProcess instance is shared through services, so errors from every task in
                ' the run land in one array. ReDim Preserve grows it by one and the new last slot
                ' gets the error, e.g. with 2 entries it becomes 3 and index 2 is filled.
                Dim oLog As LogProcess = services.GetService(Of LogProcess)()
                Dim oError As New ClassErrors
                oError.MessageError = strError
                ReDim Preserve oLog.Errors(oLog.Errors.Count)
                oLog.Errors(oLog.Errors.Count - 1) = oError

                ' A mismatch does not raise an error; the caller sees it only through this False,
                ' the dtCtrl row and the log entry.
                boOK = False

            End If

        End If

        Return boOK

    End Function

    ''' <summary>
    ''' Compares the value read from the message with UltimoMessageIdentifier, only when both are
    ''' non-empty. The send type picks the field name shown in the message: "IdentificadorMensaje"
    ''' for eRcCRINTRA, "MessageIdentifier" for eRcCRINT. A mismatch is recorded as "Expertis002".
    ''' </summary>
    <Task()> Public Shared Function ValidarIdentificadorMensaje(ByVal data As DataValidacionesExpertisCampoTexto, ByVal services As ServiceProvider) As Boolean

        Dim boOK As Boolean = True

        If data.dtDAA.Rows.Count > 0 Then

            Dim intIDDAA As Guid = data.dtDAA.Rows(0)("IDDAA")

            If Length(data.ValorCampoTexto) > 0 AndAlso Length(data.dtDAA.Rows(0)("UltimoMessageIdentifier")) > 0 AndAlso data.ValorCampoTexto <> data.dtDAA.Rows(0)("UltimoMessageIdentifier") Then

                Dim strIdentificadorMensaje As String

                Select Case data.TipoEnvioAA

                    Case BdgDAACabecera.enumTipoEnvioDAA.eRcCRINTRA
                        strIdentificadorMensaje = "IdentificadorMensaje"

                    Case BdgDAACabecera.enumTipoEnvioDAA.eRcCRINT
                        strIdentificadorMensaje = "MessageIdentifier"

                End Select

                Dim strError As String = ParseFormatString("El Ultimo {0} no coincide con el {1} del mensaje leido ({2}).", strIdentificadorMensaje, strIdentificadorMensaje, data.ValorCampoTexto)
                Dim objDataAlert As New DataDaaControlEMCS
                objDataAlert.IDDaaControl = Guid.NewGuid
                objDataAlert.IDDaa = intIDDAA
                objDataAlert.Fichero = data.NombreFichero
                objDataAlert.FicheroProcesado = data.NombreFichero
                objDataAlert.MessageIdentifierExpertis = data.MessageIdentifierExpertis
                objDataAlert.MessageIdentifierAEAT = data.MessageIdentifierAEAT
                objDataAlert.CodigoError = "Expertis002"
                objDataAlert.DescError = strError

                Dim dt As DataTable = EMCSUtilidades.ObjectToDataTable(objDataAlert, True)

                If data.dtCtrl Is Nothing Then data.dtCtrl = dt.Clone

                data.dtCtrl.ImportRow(dt.Rows(0))

                Dim oLog As LogProcess = services.GetService(Of LogProcess)()
                Dim oError As New ClassErrors
                oError.MessageError = strError
                ReDim Preserve oLog.Errors(oLog.Errors.Count)
                oLog.Errors(oLog.Errors.Count - 1) = oError

                boOK = False

            End If

        End If

        Return boOK

    End Function

    ''' <summary>
    ''' Compares with UltimoMessageIdentifierCancelacion. Unlike the tasks above, the read value
    ''' need not be non-empty, so an empty read value against a non-empty stored identifier counts
    ''' as a mismatch, recorded as "Expertis003".
    ''' </summary>
    <Task()> Public Shared Function ValidarIdentificadorMensajeCancelacion(ByVal data As DataValidacionesExpertisCampoTexto, ByVal services As ServiceProvider) As Boolean

        Dim boOK As Boolean = True

        If data.dtDAA.Rows.Count > 0 Then

            Dim intIDDAA As Guid = data.dtDAA.Rows(0)("IDDAA")


            If Length(data.dtDAA.Rows(0)("UltimoMessageIdentifierCancelacion")) > 0 AndAlso data.ValorCampoTexto <> data.dtDAA.Rows(0)("UltimoMessageIdentifierCancelacion") Then

                Dim strIdentificadorMensaje As String

                Select Case data.TipoEnvioAA

                    Case BdgDAACabecera.enumTipoEnvioDAA.eRcCRINTRA
                        strIdentificadorMensaje = "IdentificadorMensaje"

                    Case BdgDAACabecera.enumTipoEnvioDAA.eRcCRINT
                        strIdentificadorMensaje = "MessageIdentifier"

                End Select

                Dim strError As String = ParseFormatString("El Ultimo {0} no coincide con el {1} del mensaje leido ({2}).", strIdentificadorMensaje, strIdentificadorMensaje, data.ValorCampoTexto)
                Dim objDataAlert As New DataDaaControlEMCS
                objDataAlert.IDDaaControl = Guid.NewGuid
                objDataAlert.IDDaa = intIDDAA
                objDataAlert.Fichero = data.NombreFichero
                objDataAlert.FicheroProcesado = data.NombreFichero
                objDataAlert.MessageIdentifierExpertis = data.MessageIdentifierExpertis
                objDataAlert.MessageIdentifierAEAT = data.MessageIdentifierAEAT
                objDataAlert.CodigoError = "Expertis003"
                objDataAlert.DescError = strError

                Dim dt As DataTable = EMCSUtilidades.ObjectToDataTable(objDataAlert, True)

                If data.dtCtrl Is Nothing Then data.dtCtrl = dt.Clone

                data.dtCtrl.ImportRow(dt.Rows(0))

                Dim oLog As LogProcess = services.GetService(Of LogProcess)()
                Dim oError As New ClassErrors
                oError.MessageError = strError
                ReDim Preserve oLog.Errors(oLog.Errors.Count)
                oLog.Errors(oLog.Errors.Count - 1) = oError

                boOK = False

            End If

        End If

        Return boOK

    End Function

    ''' <summary>
    ''' Same check against UltimoMessageIdentifierCambioDest; it also uses the code "Expertis003",
    ''' so in dtCtrl only the description tells it apart from a cancellation mismatch.
    ''' </summary>
    <Task()> Public Shared Function ValidarIdentificadorMensajeCambioDestino(ByVal data As DataValidacionesExpertisCampoTexto, ByVal services As ServiceProvider) As Boolean

        Dim boOK As Boolean = True

        If data.dtDAA.Rows.Count > 0 Then

            Dim intIDDAA As Guid = data.dtDAA.Rows(0)("IDDAA")

            If Length(data.dtDAA.Rows(0)("UltimoMessageIdentifierCambioDest")) > 0 AndAlso data.ValorCampoTexto <> data.dtDAA.Rows(0)("UltimoMessageIdentifierCambioDest") Then

                Dim strIdentificadorMensaje As String

                Select Case data.TipoEnvioAA

                    Case BdgDAACabecera.enumTipoEnvioDAA.eRcCRINTRA
                        strIdentificadorMensaje = "IdentificadorMensaje"

                    Case BdgDAACabecera.enumTipoEnvioDAA.eRcCRINT
                        strIdentificadorMensaje = "MessageIdentifier"

                End Select

                Dim strError As String = ParseFormatString("El Ultimo {0} no coincide con el {1} del mensaje leido ({2}).", strIdentificadorMensaje, strIdentificadorMensaje, data.ValorCampoTexto)
                Dim objDataAlert As New DataDaaControlEMCS
                objDataAlert.IDDaaControl = Guid.NewGuid
                objDataAlert.IDDaa = intIDDAA
                objDataAlert.Fichero = data.NombreFichero
                objDataAlert.FicheroProcesado = data.NombreFichero
                objDataAlert.MessageIdentifierExpertis = data.MessageIdentifierExpertis
                objDataAlert.MessageIdentifierAEAT = data.MessageIdentifierAEAT
                objDataAlert.CodigoError = "Expertis003"
                objDataAlert.DescError = strError

                Dim dt As DataTable = EMCSUtilidades.ObjectToDataTable(objDataAlert, True)

                If data.dtCtrl Is Nothing Then data.dtCtrl = dt.Clone

                data.dtCtrl.ImportRow(dt.Rows(0))

                Dim oLog As LogProcess = services.GetService(Of LogProcess)()
                Dim oError As New ClassErrors
                oError.MessageError = strError
                ReDim Preserve oLog.Errors(oLog.Errors.Count)
                oLog.Errors(oLog.Errors.Count - 1) = oError

                boOK = False

            End If

        End If

        Return boOK

    End Function

    ''' <summary>
    ''' Compares the stored AadReferenceCode with the read value, only when both are non-empty, and
    ''' records a mismatch as "Expertis004" with the read value quoted in the message.
    ''' </summary>
    <Task()> Public Shared Function ValidarARC(ByVal data As DataValidacionesExpertisCampoTexto, ByVal services As ServiceProvider) As Boolean

        Dim boOK As Boolean = True

        If data.dtDAA.Rows.Count > 0 Then


            Dim intIDDAA As Guid = data.dtDAA.Rows(0)("IDDAA")

            If Length(data.ValorCampoTexto) > 0 AndAlso Length(data.dtDAA.Rows(0)("AadReferenceCode")) > 0 AndAlso data.dtDAA.Rows(0)("AadReferenceCode") <> data.ValorCampoTexto Then


                Dim strError As String = ParseFormatString("El AadReferenceCode de CANCELACION no coincide con el AadReferenceCode del mensaje leído {0}.", Quoted(data.ValorCampoTexto))
                Dim objDataAlert As New DataDaaControlEMCS
                objDataAlert.IDDaaControl = Guid.NewGuid
                objDataAlert.IDDaa = intIDDAA
                objDataAlert.Fichero = data.NombreFichero
                objDataAlert.FicheroProcesado = data.NombreFichero
                objDataAlert.MessageIdentifierExpertis = data.MessageIdentifierExpertis
                objDataAlert.MessageIdentifierAEAT = data.MessageIdentifierAEAT
                objDataAlert.CodigoError = "Expertis004"
                objDataAlert.DescError = strError

                Dim dt As DataTable = EMCSUtilidades.ObjectToDataTable(objDataAlert, True)

                If data.dtCtrl Is Nothing Then data.dtCtrl = dt.Clone

                data.dtCtrl.ImportRow(dt.Rows(0))

                Dim oLog As LogProcess = services.GetService(Of LogProcess)()
                Dim oError As New ClassErrors
                oError.MessageError = strError
                ReDim Preserve oLog.Errors(oLog.Errors.Count)
                oLog.Errors(oLog.Errors.Count - 1) = oError

                boOK = False

            End If

        End If

        Return boOK

    End Function

#End Region

#Region "GetTipoDAA"

    ''' <summary>
    ''' Input for GetTipoDAAPorSYNOLOR: the SYNOLOR to look up and whether supplier (True) or
    ''' customer (False) addresses are searched.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetTipoDAAPorSYNOLOR

        Public SYNOLOR As String
        Public DAARecepcion As Boolean

        Public Sub New(ByVal SYNOLOR As String, ByVal DAARecepcion As Boolean)
            Me.SYNOLOR = SYNOLOR
            Me.DAARecepcion = DAARecepcion
        End Sub

    End Class

    ''' <summary>
    ''' Decides domestic, EU or export from the address that owns a SYNOLOR. It searches customer
    ''' addresses when DAARecepcion is False and supplier addresses when it is True. Exactly one
    ''' address must match. With an empty SYNOLOR or no match, oTipoDAA is returned without being
    ''' assigned.
    ''' </summary>
    <Task()> Public Shared Function GetTipoDAAPorSYNOLOR(ByVal data As DataGetTipoDAAPorSYNOLOR, ByVal services As ServiceProvider) As TipoDAA

        Dim bUnived As Boolean = True
        Dim oTipoDAA As TipoDAA

        If Length(data.SYNOLOR) > 0 Then

            Dim dtDirecciones As DataTable

            If data.DAARecepcion = False Then
                Dim oDirCliente As New Negocio.ClienteDireccion
                dtDirecciones = oDirCliente.Filter(New FilterItem("IDCAE", data.SYNOLOR))
            Else

                ' bUnived is always True, so inside this Else the test always holds and supplier
                ' addresses are searched.
                If data.DAARecepcion = bUnived Then

                    Dim oDirACreedor As New Negocio.ProveedorDireccion
                    dtDirecciones = oDirACreedor.Filter(New FilterItem("IDCAE", data.SYNOLOR))

                End If

            End If

            ' A table with no rows leaves the type unassigned without any error, while more than
            ' one row raises an error.
            If Not dtDirecciones Is Nothing Then

                If dtDirecciones.Rows.Count = 1 Then

                    ' The service instance is fetched for both directions, but it is written to
                    ' only for a reception.
                    Dim oProcInfSYNOLORGtPro As ProcInfoSYNOLORGetProveedor = services.GetService(Of ProcInfoSYNOLORGetProveedor)()

                    ' For a reception, the matched SYNOLOR, supplier and address are stored on the
                    ' ProcInfoSYNOLORGetProveedor instance held by services, as well as deciding the
                    ' type.
                    If data.DAARecepcion = True Then

                        oProcInfSYNOLORGtPro.SYNOLOR = data.SYNOLOR
                        oProcInfSYNOLORGtPro.IDProveedor = dtDirecciones.Rows(0)("IDProveedor")
                        oProcInfSYNOLORGtPro.IDDireccion = dtDirecciones.Rows(0)("IDDireccion")

                    End If
                    ' The filtered table holds exactly one row here, and GetTipoDAADireccion reads
                    ' row 0, so the type comes from that address's country.
                    oTipoDAA = ProcessServer.ExecuteTask(Of DataGetTipoDAADireccion, TipoDAA)(AddressOf GetTipoDAADireccion, New DataGetTipoDAADireccion(dtDirecciones, data.DAARecepcion), services)

                ElseIf dtDirecciones.Rows.Count > 1 Then

                    ApplicationService.GenerateError("El SYNOLOR {0} está asociado a más de una Dirección.", Quoted(data.SYNOLOR))

                End If

            End If

        End If

        Return oTipoDAA

    End Function

    ''' <summary>
    ''' Input for GetTipoDAA: an address key, where 0 means none was given, and the flag choosing
    ''' customer or supplier addresses.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetTipoDAA

        Public IDDireccion As Integer
        Public DAARecepcion As Boolean

        Public Sub New(ByVal IDDireccion As Integer, ByVal DAARecepcion As Boolean)
            Me.IDDireccion = IDDireccion
            Me.DAARecepcion = DAARecepcion
        End Sub


    End Class

    ''' <summary>
    ''' Loads one address by primary key from customer or supplier addresses, depending on
    ''' DAARecepcion, then lets GetTipoDAADireccion classify it. A zero IDDireccion is rejected
    ''' through GenerateError.
    ''' </summary>
    <Task()> Public Shared Function GetTipoDAA(ByVal data As DataGetTipoDAA, ByVal services As ServiceProvider) As TipoDAA

        Dim bUnived As Boolean = True

        Dim oTipoDAA As TipoDAA

        If Not data.IDDireccion = 0 Then

            ' This Nacional value is replaced by the result of GetTipoDAADireccion below.
            oTipoDAA = TipoDAA.Nacional

            Dim dtDireccion As DataTable

            If data.DAARecepcion = False Then

                Dim oDireccion As New Negocio.ClienteDireccion
                dtDireccion = oDireccion.SelOnPrimaryKey(data.IDDireccion)

            Else

                If data.DAARecepcion = bUnived Then

                    Dim oDireccion As New Negocio.ProveedorDireccion
                    dtDireccion = oDireccion.SelOnPrimaryKey(data.IDDireccion)

                End If

            End If

            ' The table from SelOnPrimaryKey is passed as is; an empty one is reported by
            ' GetTipoDAADireccion as a non-existent address.
            oTipoDAA = ProcessServer.ExecuteTask(Of DataGetTipoDAADireccion, TipoDAA)(AddressOf GetTipoDAADireccion, New DataGetTipoDAADireccion(dtDireccion, data.DAARecepcion), services)

        Else

            ApplicationService.GenerateError("No se ha especificado una Dirección de Envío.")

        End If

        Return oTipoDAA

    End Function

    ''' <summary>
    ''' Classifies the country of the first address row from two Pais flags: CEE and Extranjero both
    ''' set gives CEE, Extranjero alone gives Exportacion, and anything else gives Nacional.
    ''' Example: a country with CEE True and Extranjero False is Nacional. A Nothing data or table
    ''' returns the TipoDAA default without any error.
    ''' </summary>
    <Task()> Public Shared Function GetTipoDAADireccion(ByVal data As DataGetTipoDAADireccion, ByVal services As ServiceProvider) As TipoDAA

        Dim bUnived As Boolean = True

        If Not data Is Nothing AndAlso Not data.dtDireccion Is Nothing Then

            If data.dtDireccion.Rows.Count > 0 Then

                If Length(data.dtDireccion.Rows(0)("IDPais")) > 0 Then

                    Dim oPais As New Business.General.Pais
                    Dim dtPais As DataTable = oPais.SelOnPrimaryKey(data.dtDireccion.Rows(0)("IDPais"))

                    ' When the country key finds no Pais row no branch returns, so the function
                    ' ends with the TipoDAA default value.
                    If dtPais.Rows.Count > 0 Then

                        If dtPais.Rows(0)("CEE") AndAlso dtPais.Rows(0)("Extranjero") Then

                            Return TipoDAA.CEE

                        ElseIf dtPais.Rows(0)("Extranjero") Then

                            Return TipoDAA.Exportacion

                        Else

                            Return TipoDAA.Nacional

                        End If

                    End If

                Else

                    If data.DAARecepcion = False Then

                        ' For customer addresses the message refers to the delivery note's
                        ' shipping address and shows no row details.
                        ApplicationService.GenerateError("No se ha especificado un País en la Dirección de Envío del Albarán.")

                    Else

                        If data.DAARecepcion = bUnived Then

                            ' The supplier message reads IDProveedor, RazonSocial and Direccion
                            ' from the address row, so the table passed in must carry those
                            ' columns.
                            ApplicationService.GenerateError("No se ha especificado un País en la Dirección de Envío del Proveedor {0}.{1}({2} {3})", Quoted(data.dtDireccion.Rows(0)("IDProveedor")), vbNewLine, Quoted(data.dtDireccion.Rows(0)("RazonSocial")), Quoted(data.dtDireccion.Rows(0)("Direccion")))

                        End If

                    End If

                End If
            Else

                ' Reached when the address table has no rows, for instance a primary key that
                ' matched nothing in GetTipoDAA.
                ApplicationService.GenerateError("La dirección de Envío indicada no existe en el Sistema.")

            End If

        End If

    End Function


    ''' <summary>
    ''' Input for GetTipoDAADireccion: the address table, of which only row 0 is used, and the flag
    ''' that picks the error message when the country is missing.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetTipoDAADireccion

        Public dtDireccion As DataTable
        Public DAARecepcion As Boolean

        Public Sub New(ByVal dtDireccion As DataTable, ByVal DAARecepcion As Boolean)
            Me.dtDireccion = dtDireccion
            Me.DAARecepcion = DAARecepcion
        End Sub
    End Class

#End Region


End Class
