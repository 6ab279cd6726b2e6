' Handles an IE110 cancellation message for internal DAAs that AEAT has sent to the EMCS inbox.
' GetUrlService reads the service URL from EMCSSettings and switches to the test URL when
' ModoPruebas is set. ProcesarXMLFicheroAEAT_IE110Rc reloads an inbox row in state RecibidoDeAEAT,
' deserializes its stored file and passes it to TratarFicheroAEAT_IE110Rc without saving it again.
' TratarFicheroAEAT_IE110Rc finds the DAA header matching the message's ARC and records the
' cancellation's identifier, file name, CSV, validation time, reason code and optional extra
' information. In one transaction it then links, closes and saves the inbox row, while lookup
' failures are written to DescError. Option Compare Text makes string comparisons
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.EMCS.IE110Rc_Cancel_Inter
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports System.IO
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class EMCSIE110RcVX_Cancel_Inter

    <Task()> Public Shared Function GetUrlService(ByVal data As Object, ByVal services As ServiceProvider) As String
        ' Appending String.Empty turns a Nothing setting into "", so Length gives zero instead of
        ' failing on a null.
        Dim Url As String = EMCSSettings.Ie110RcVX & String.Empty
        ' Test mode uses only the test URL and never falls back to the production one.
        If EMCSSettings.ModoPruebas Then
            Url = EMCSSettings.Ie110RcVXPruebas & String.Empty
            If Length(Url) = 0 Then
                ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente. Modo Pruebas.")
            End If
        End If
        If Length(Url) = 0 Then
            ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente.")
        End If
        Return Url
    End Function

    ''' <summary>
    ''' Bundles the inbox id, the deserialized IE110 message and the save flag, which defaults to
    ''' True when omitted.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarFicheroAEAT_IE110Rc
        Public IDBandejaEntrada As Guid
        Public Resp As IE110Tipo
        Public GuardarFichero As Boolean

        Public Sub New(ByVal IDBandejaEntrada As Guid, ByVal Resp As IE110Tipo, Optional ByVal GuardarFichero As Boolean = True)
            Me.IDBandejaEntrada = IDBandejaEntrada
            Me.Resp = Resp
            Me.GuardarFichero = GuardarFichero
        End Sub

    End Class

    <Task()> Public Shared Sub ProcesarXMLFicheroAEAT_IE110Rc(ByVal IDBandejaEntrada As Guid, ByVal services As ServiceProvider)
        Dim oBEBandejaEntrada As New EMCSBandejaEntrada()
        Dim dtBEBandejaEntrada As DataTable = oBEBandejaEntrada.SelOnPrimaryKey(IDBandejaEntrada)

        ' The message is reprocessed only for an existing row still in RecibidoDeAEAT; any other
        ' case raises the error.
        If dtBEBandejaEntrada.Rows.Count > 0 AndAlso dtBEBandejaEntrada.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.RecibidoDeAEAT Then
            Dim RutaFichero As String = dtBEBandejaEntrada.Rows(0)("FicheroRecepcion")
            If Length(RutaFichero) > 0 Then
                Dim Serializer As XmlSerializer = New XmlSerializer(GetType(IE110Tipo))
                ' The stream is opened outside the Try, so a missing file fails before the Finally
                ' exists; once opened, Finally closes it even if deserializing throws.
                Dim Filestream As FileStream = New FileStream(RutaFichero, FileMode.Open)
                Dim response As IE110Tipo
                Try
                    response = CType(Serializer.Deserialize(Filestream), IE110Tipo)
                Finally
                    Filestream.Close()
                End Try

                If Not response Is Nothing Then
                    ' False skips saving because the file being read is already the stored copy.
                    Dim dataProc As New DataTratarFicheroAEAT_IE110Rc(dtBEBandejaEntrada.Rows(0)("IDEMCSBandejaEntrada"), response, False)
                    ProcessServer.ExecuteTask(Of DataTratarFicheroAEAT_IE110Rc)(AddressOf TratarFicheroAEAT_IE110Rc, dataProc, services)
                End If
            End If
        Else
            ApplicationService.GenerateError("El Fichero indicado no ha sido recibido desde la AEAT.")
        End If
    End Sub

    <Task()> Public Shared Sub TratarFicheroAEAT_IE110Rc(ByVal data As DataTratarFicheroAEAT_IE110Rc, ByVal services As ServiceProvider)
        If Not data Is Nothing AndAlso Not data.Resp Is Nothing Then
            ' Messages missing a header, a body or CancelacionEad are ignored without any
            ' DescError.
            If data.Resp.Cabecera Is Nothing OrElse data.Resp.Cuerpo Is Nothing OrElse data.Resp.Cuerpo.CancelacionEad Is Nothing Then
            Else
                Dim oBEBandejaEntrada As New EMCSBandejaEntrada()
                Dim dtBEBandejaEntrada As DataTable = oBEBandejaEntrada.SelOnPrimaryKey(data.IDBandejaEntrada)

                ' No inbox row for the id means nothing is updated and no error is raised.
                If dtBEBandejaEntrada.Rows.Count = 0 Then
                    Exit Sub
                End If

                ' The stale error is cleared in memory and persisted by whichever UpdateTable call
                ' runs next.
                dtBEBandejaEntrada.Rows(0)("DescError") = System.DBNull.Value

                ' Saving happens before the ARC lookup, so the stored file path and RecibidoDeAEAT
                ' state persist even if no DAA is found.
                If data.GuardarFichero Then
                    Dim dataGrabarFichero As New EMCSGeneral.DataGrabarFichero(data.Resp, enumEMCSGrabarAduanetTipoFichero.RecogidaCancelDAAInterno, True, dtBEBandejaEntrada.Rows(0)("FicheroEnvioProcesado"), False)
                    Dim response As EMCSGeneral.DataGrabarFicheroResult = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dataGrabarFichero, services)

                    dtBEBandejaEntrada.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.RecibidoDeAEAT
                    dtBEBandejaEntrada.Rows(0)("FicheroRecepcion") = response.RutaFicheroProcesado
                    BusinessHelper.UpdateTable(dtBEBandejaEntrada)
                End If

                Dim Arc As String = data.Resp.Cuerpo.CancelacionEad.Documento.Arc
                ' A missing ARC leaves the row open with an error message, since its state is not
                ' changed to Cerrado.
                If Length(Arc) = 0 Then
                    dtBEBandejaEntrada.Rows(0)("DescError") = ParseFormatString("No se ha indicado un ARC en el documento.")
                    BusinessHelper.UpdateTable(dtBEBandejaEntrada)
                Else
                    ' The three filter items restrict the match to internal EMCS DAAs flagged for
                    ' reception; if several match, only the first is updated.
                    Dim FilterCab As New Filter
                    FilterCab.Add(New FilterItem("AadReferenceCode", Arc))
                    FilterCab.Add(New FilterItem("TipoEnvioDAA", BdgDAACabecera.enumTipoEnvioDAA.EMCSInterno))
                    FilterCab.Add(New FilterItem("DaaRecepcion", True))

                    Dim dtBDGDAACabecera As DataTable = New BdgDAACabecera().Filter(FilterCab, Nothing, Nothing)
                    If dtBDGDAACabecera.Rows.Count > 0 Then
                        dtBDGDAACabecera.Rows(0)("UltimoMessageIdentifierRcCancelacion") = data.Resp.Cabecera.IdentificadorMensaje
                        ' Stores just the file name of FicheroRecepcion, which may be the path the
                        ' save step returned.
                        dtBDGDAACabecera.Rows(0)("UltimoFicheroEnviadoRcCancelacion") = Path.GetFileName(dtBEBandejaEntrada.Rows(0)("FicheroRecepcion"))
                        dtBDGDAACabecera.Rows(0)("CertificadoElectronicoCancelacionRc") = data.Resp.Cuerpo.CancelacionEad.Atributos.Csv
                        ' Validation date V and time H are stored as the text "V H", joined by a
                        ' single space.
                        dtBDGDAACabecera.Rows(0)("DateAndTimeOfValidationOfCancellationRc") = CType(data.Resp.Cuerpo.CancelacionEad.Atributos.FechaValidacion, String) & Space(1) & CType(data.Resp.Cuerpo.CancelacionEad.Atributos.HoraValidacion, String)
                        dtBDGDAACabecera.Rows(0)("ResultadoCancelacion") = data.Resp.Cuerpo.CancelacionEad.Cancelacion.CodigoRazonCancelacion
                        ' The extra information is written only when non-empty, so an empty value
                        ' leaves any earlier column content in place.
                        If Length(data.Resp.Cuerpo.CancelacionEad.Cancelacion.InformacionComplementaria) > 0 Then
                            dtBDGDAACabecera.Rows(0)("InformacionComplementariaCancel") = data.Resp.Cuerpo.CancelacionEad.Cancelacion.InformacionComplementaria
                        End If

                        Try
                            AdminData.BeginTx()

                            ' The DAA update runs inside the transaction. The inbox row is
                            ' closed, linked to the DAA, and its received file is marked as
                            ' processed, and is saved in the same transaction.
                            BusinessHelper.UpdateTable(dtBDGDAACabecera)
                            ' The inbox row gets the DAA's id, is marked Cerrado and records its
                            ' received file as processed.
                            dtBEBandejaEntrada.Rows(0)("IDDaa") = dtBDGDAACabecera.Rows(0)("IDDaa")
                            dtBEBandejaEntrada.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.Cerrado
                            dtBEBandejaEntrada.Rows(0)("FicheroRecepcionProcesado") = dtBEBandejaEntrada.Rows(0)("FicheroRecepcion")
                            BusinessHelper.UpdateTable(dtBEBandejaEntrada)

                            AdminData.CommitTx(True)
                        Catch ex As Exception
                            AdminData.RollBackTx()
                            Throw ex
                        End Try
                    Else
                        ' If no DAA matches, the quoted ARC is saved in DescError and the row
                        ' keeps its state.
                        dtBEBandejaEntrada.Rows(0)("DescError") = ParseFormatString("No se ha encontrado un DAA con el ARC {0} en el sistema.", Quoted(Arc))
                        BusinessHelper.UpdateTable(dtBEBandejaEntrada)
                    End If
                End If
            End If
        End If
    End Sub

End Class
