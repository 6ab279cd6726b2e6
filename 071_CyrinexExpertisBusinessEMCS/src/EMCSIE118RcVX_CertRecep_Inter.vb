' Imports an IE118 reception certificate for an internal EMCS movement and applies it to the
' matching DAA. ProcesarXMLFicheroAEAT_IE118Rc loads an inbox row that must already be in the
' RecibidoDeAEAT state. It deserializes that row's stored reception file into an IE118Tipo and
' passes it to TratarFicheroAEAT_IE118Rc in a DataTratarFicheroAEAT_IE118Rc carrier.
' TratarFicheroAEAT_IE118Rc can first save the message as a file, then finds the unreceived
' internal DAA by its ARC. It copies the reception date, the result and the per-line excess,
' shortage and rejection figures, then saves the DAA, its lines and the closed inbox row in one
' transaction. GetUrlService picks the production or test endpoint from EMCSSettings.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.EMCS.IE118Rc_CertRecep_Inter
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO

Public Class EMCSIE118RcVX_CertRecep_Inter

    ''' <summary>
    ''' Carries the inbox row key and the deserialized message into TratarFicheroAEAT_IE118Rc;
    ''' GuardarFichero decides whether the message is first written out as a file.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarFicheroAEAT_IE118Rc
        Public IDBandejaEntrada As Guid
        Public Resp As IE118Tipo
        Public GuardarFichero As Boolean

        Public Sub New(ByVal IDBandejaEntrada As Guid, ByVal Resp As IE118Tipo, Optional ByVal GuardarFichero As Boolean = True)
            Me.IDBandejaEntrada = IDBandejaEntrada
            Me.Resp = Resp
            Me.GuardarFichero = GuardarFichero
        End Sub
    End Class


#Region "Métodos de Integracion de Datos Ficheros AEAT IE118Rc"

    ''' <summary>
    ''' Returns the production IE118Rc address, or the test address when ModoPruebas is set; an
    ''' empty address in either mode raises a configuration error, with a test-specific message in
    ''' test mode.
    ''' </summary>
    <Task()> Public Shared Function GetUrlService(ByVal data As Object, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As String
        ' Appending String.Empty turns a Nothing setting into an empty string so Length can test
        ' it.
        Dim url As String = EMCSSettings.Ie118RcVX() & String.Empty
        If CBool(EMCSSettings.ModoPruebas()) Then
            url = EMCSSettings.Ie118RcVXPruebas() & String.Empty
            If Length(url) = 0 Then
                ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente. Modo Pruebas.")
            End If
        End If
        If Length(url) = 0 Then
            ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente.")
        End If
        Return url
    End Function

    <Task()> Public Shared Sub ProcesarXMLFicheroAEAT_IE118Rc(ByVal IDBandejaEntrada As Guid, ByVal services As ServiceProvider)
        Dim oBEEMCSBandejaEntrada As New EMCSBandejaEntrada
        Dim dtBandejaEntrada As DataTable = oBEEMCSBandejaEntrada.SelOnPrimaryKey(IDBandejaEntrada)

        ' Only inbox rows already marked RecibidoDeAEAT are processed; a missing row or any other
        ' state raises the error below.
        If dtBandejaEntrada.Rows.Count > 0 AndAlso dtBandejaEntrada.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.RecibidoDeAEAT Then
            Dim wCertificacionInternoTipo As IE118Tipo
            Dim fileSource As FileStream

            Dim RutaFicheroRecibido As String = dtBandejaEntrada.Rows(0)("FicheroRecepcion")
            'Proceso de deserializacion del Fichero con estructura IE118Rc
            If Length(RutaFicheroRecibido) > 0 Then

                wCertificacionInternoTipo = New IE118Tipo
                Try
                    'Instanciamos clase de desserializacion
                    Dim xSerialization As New XmlSerializer(GetType(IE118Tipo))
                    fileSource = New FileStream(RutaFicheroRecibido, FileMode.Open, FileAccess.Read)
                    'Des-serializamos el fichero en sí
                    Dim xmlSettings As New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Prohibit, .XmlResolver = Nothing}
                    ' The reader prohibits DTDs and has no resolver, so no external resources are
                    ' fetched while parsing.
                    wCertificacionInternoTipo = xSerialization.Deserialize(XmlReader.Create(fileSource, xmlSettings))
                Catch ex As Exception
                    ' Any open or parse failure is reported with the quoted file path and the
                    ' inner exception, or the exception message when there is no inner one.
                    ApplicationService.GenerateError("Error al desserializar el fichero {0}.{1}{2}", Quoted(RutaFicheroRecibido), vbNewLine, Nz(ex.InnerException, ex.Message))
                Finally
                    ' The stream is closed whether or not deserialization succeeded.
                    If Not fileSource Is Nothing Then fileSource.Close()
                End Try

                If Not wCertificacionInternoTipo Is Nothing Then
                    ' GuardarFichero is False because the message already comes from the stored
                    ' reception file, so it is not written out again.
                    Dim odataTratarFicheroAEAT_IE118Rc As New DataTratarFicheroAEAT_IE118Rc(IDBandejaEntrada, wCertificacionInternoTipo, False)
                    ProcessServer.ExecuteTask(Of DataTratarFicheroAEAT_IE118Rc)(AddressOf TratarFicheroAEAT_IE118Rc, odataTratarFicheroAEAT_IE118Rc, services)
                End If

            End If
        Else
            ApplicationService.GenerateError("El Fichero indicado no ha sido recibido desde la AEAT.")
        End If

    End Sub

    <Task()> Public Shared Sub TratarFicheroAEAT_IE118Rc(ByVal data As DataTratarFicheroAEAT_IE118Rc, ByVal services As ServiceProvider)
        ' Returns without changes when the message lacks a header, a body or the
        ' acceptance/rejection block, since every later step reads from them.
        If data Is Nothing OrElse data.Resp Is Nothing OrElse _
        data.Resp.Cabecera Is Nothing OrElse data.Resp.Cuerpo Is Nothing OrElse _
        data.Resp.Cuerpo.AceptacionORechazo Is Nothing Then Exit Sub

        Dim dtBandejaEntrada As DataTable
        Dim oBEEMCSBandejaEntrada As New EMCSBandejaEntrada

        dtBandejaEntrada = oBEEMCSBandejaEntrada.SelOnPrimaryKey(data.IDBandejaEntrada)
        If dtBandejaEntrada.Rows.Count = 0 Then Exit Sub

        ' Clears any earlier error text; it is set again only when no matching DAA is found.
        dtBandejaEntrada.Rows(0)("DescError") = DBNull.Value

        If data.GuardarFichero Then
            ' Writes the message out through EMCSGeneral.GrabarFichero, then records the new file
            ' path and the RecibidoDeAEAT state, the same state the file-based entry point
            ' requires.
            Dim wGrabarFichero1 As New EMCSGeneral.DataGrabarFichero(data.Resp, enumEMCSGrabarAduanetTipoFichero.RecogidaCertifRecepcionInterno, True, dtBandejaEntrada.Rows(0)("FicheroEnvioProcesado"), False)
            Dim res As EMCSGeneral.DataGrabarFicheroResult = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, wGrabarFichero1, services)
            dtBandejaEntrada.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.RecibidoDeAEAT
            dtBandejaEntrada.Rows(0)("FicheroRecepcion") = res.RutaFicheroProcesado
        End If

        ' Looks up the DAA by ARC among internal-EMCS DAAs not yet marked as received; only the
        ' first match is updated.
        Dim f As New Filter
        f.Add(New FilterItem("AadReferenceCode", data.Resp.Cuerpo.AceptacionORechazo.Documento.Arc))
        f.Add(New FilterItem("TipoEnvioDAA", BdgDAACabecera.enumTipoEnvioDAA.EMCSInterno))
        f.Add(New FilterItem("DaaRecepcion", False))

        Dim dtDAA As DataTable = New BdgDAACabecera().Filter(f, Nothing, Nothing)

        If dtDAA.Rows.Count > 0 Then
            dtBandejaEntrada.Rows(0)("SYNOLORDestinatario") = data.Resp.Cuerpo.AceptacionORechazo.DatosDestinatario.DestinatarioSynolor

            dtDAA.Rows(0)("FechaRecepcion") = data.Resp.Cuerpo.AceptacionORechazo.Recepcion.FechaDeRecepcion
            dtDAA.Rows(0)("ResultadoRecepcion") = data.Resp.Cuerpo.AceptacionORechazo.Recepcion.ResultadoRecepcion
            ' Complementary information is copied only when non-empty, so a blank value in the
            ' message does not overwrite a stored one.
            If Length(data.Resp.Cuerpo.AceptacionORechazo.Recepcion.InformacionComplementaria) > 0 Then _
               dtDAA.Rows(0)("InformacionComplementaria") = data.Resp.Cuerpo.AceptacionORechazo.Recepcion.InformacionComplementaria

            Dim dtLineasDaa As DataTable = Nothing

            If data.Resp.Cuerpo.AceptacionORechazo.CantidadesRecepcion IsNot Nothing _
            AndAlso data.Resp.Cuerpo.AceptacionORechazo.CantidadesRecepcion.Count > 0 Then
                ' Lines are loaded only when the message carries quantities; otherwise dtLineasDaa
                ' stays Nothing and is skipped when saving.
                dtLineasDaa = New BdgDAALinea().Filter(New GuidFilterItem("IDDAA", dtDAA.Rows(0)("IDDaa")), Nothing, Nothing)

                For Each lin As CantidadesRecepcionTipo In data.Resp.Cuerpo.AceptacionORechazo.CantidadesRecepcion
                    ' Matches by numeric value, so a NumeroRegistro of "1" pairs with an original
                    ' item number of "001"; quantities for items with no matching line are
                    ' ignored.
                    Dim aLinea As List(Of DataRow) = (From drLinea As DataRow In dtLineasDaa.AsEnumerable() _
                                                      Where Val(drLinea("NumeroRegistro")) = Val(lin.NumeroPartidaOriginal) _
                                                      Select drLinea).ToList()

                    If aLinea IsNot Nothing AndAlso aLinea.Count > 0 Then
                        ' When the message specifies an indicator, the flag becomes True;
                        ' otherwise the stored flag is kept.
                        If lin.IndicadorExcesosFaltasSpecified Then _
                            aLinea(0)("TienePerdidasExcesos") = lin.IndicadorExcesosFaltasSpecified
                        ' Excess (E) is stored as a positive value and any other indicator as a
                        ' negative one: a quantity of 5 becomes 5 for E and -5 otherwise, whatever
                        ' its sign in the message.
                        If CBool(Nz(aLinea(0)("TienePerdidasExcesos"), False)) AndAlso _
                        lin.CantidadExcesoFaltaSpecified Then _
                            aLinea(0)("QExcesoFalta") = IIf(lin.IndicadorExcesosFaltas = IndicadorExcesosFaltas.E, Math.Abs(lin.CantidadExcesoFalta), -1 * Math.Abs(lin.CantidadExcesoFalta))
                        If lin.CantidadRechazadaSpecified Then _
                            aLinea(0)("QRechazada") = lin.CantidadRechazada
                        ' Only the first dissatisfaction reason is kept.
                        If lin.RazonesInsatisfaccion IsNot Nothing AndAlso lin.RazonesInsatisfaccion.Count > 0 Then _
                            aLinea(0)("RazonInsatisfaccion") = lin.RazonesInsatisfaccion(0)

                    End If
                Next
            End If

            ' The DAA, its lines and the inbox row are saved together; any failure rolls back all
            ' three and rethrows the exception.
            Try
                AdminData.BeginTx()

                BusinessHelper.UpdateTable(dtDAA)
                If Not dtLineasDaa Is Nothing Then BusinessHelper.UpdateTable(dtLineasDaa)

                dtBandejaEntrada.Rows(0)("IDDaa") = dtDAA.Rows(0)("IDDaa")
                dtBandejaEntrada.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.Cerrado
                ' Closing the row also records the reception file as processed and stores the AEAT
                ' message identifier.
                dtBandejaEntrada.Rows(0)("FicheroRecepcionProcesado") = dtBandejaEntrada.Rows(0)("FicheroRecepcion")
                dtBandejaEntrada.Rows(0)("MessageIdentifierAEAT") = data.Resp.Cabecera.IdentificadorMensaje
                BusinessHelper.UpdateTable(dtBandejaEntrada)

                AdminData.CommitTx(True)

            Catch ex As Exception
                AdminData.RollBackTx()
                Throw ex
            End Try
        Else
            ' Without a matching DAA, the inbox row is saved with error text naming the ARC and is
            ' not closed.
            dtBandejaEntrada.Rows(0)("DescError") = ParseFormatString("No se ha encontrado un DAA con el ARC {0} en el sistema.", Quoted(data.Resp.Cuerpo.AceptacionORechazo.Documento.Arc))
            BusinessHelper.UpdateTable(dtBandejaEntrada)
        End If
    End Sub

#End Region

End Class
