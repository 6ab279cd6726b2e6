' Handles an IE103 destination-change message for internal DAAs that AEAT has sent to the EMCS
' inbox. GetUrlService picks the service URL from EMCSSettings, using the test URL when
' ModoPruebas is on. ProcesarXMLFicheroAEAT_IE103Rc reloads an inbox row already in state
' RecibidoDeAEAT, deserializes the file it points to, and hands the message to
' TratarFicheroAEAT_IE103Rc without saving it again. TratarFicheroAEAT_IE103Rc finds the DAA
' header whose reference code equals the message's ARC and stamps it with the message data. In one
' transaction it also links, closes and saves the inbox row; problems are written to the row's
' DescError. Option Compare Text makes the file's string comparisons case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.EMCS.IE103Rc_CambioDest_Inter
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports System.IO
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class EMCSIE103RcVX_CambioDest_Inter

    <Task()> Public Shared Function GetUrlService(ByVal data As Object, ByVal services As ServiceProvider) As String
        ' Concatenating String.Empty turns a Nothing setting into an empty string, so the Length
        ' checks see zero rather than a null.
        Dim Url As String = EMCSSettings.Ie103RcVX & String.Empty
        ' In test mode the test URL replaces the production one outright, with no fallback to the
        ' production value.
        If EMCSSettings.ModoPruebas Then
            Url = EMCSSettings.Ie103RcVXPruebas & String.Empty
            If Length(Url) = 0 Then
                ApplicationService.GenerateError("El Servicio EMCS Cambio Destino no está configurado correctamente. Modo Pruebas.")
            End If
        End If
        ' This check applies in both modes, so an empty test URL reaches it as well as an empty
        ' production URL.
        If Length(Url) = 0 Then
            ApplicationService.GenerateError("El Servicio EMCS Cambio Destino no está configurado correctamente.")
        End If
        Return Url
    End Function

    ''' <summary>
    ''' Carries the inbox row id, the deserialized message and whether the message must be written
    ''' to a file first; the constructor defaults GuardarFichero to True.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarFicheroAEAT_IE103Rc
        Public IDBandejaEntrada As Guid
        Public Resp As IE103Tipo
        Public GuardarFichero As Boolean

        Public Sub New(ByVal IDBandejaEntrada As Guid, ByVal Resp As IE103Tipo, Optional ByVal GuardarFichero As Boolean = True)
            Me.IDBandejaEntrada = IDBandejaEntrada
            Me.Resp = Resp
            Me.GuardarFichero = GuardarFichero
        End Sub

    End Class

    <Task()> Public Shared Sub ProcesarXMLFicheroAEAT_IE103Rc(ByVal IDBandejaEntrada As Guid, ByVal services As ServiceProvider)
        Dim oBEBandejaEntrada As New EMCSBandejaEntrada()
        Dim dtBEBandejaEntrada As DataTable = oBEBandejaEntrada.SelOnPrimaryKey(IDBandejaEntrada)

        ' A missing row or any state other than RecibidoDeAEAT raises the error instead of
        ' reprocessing.
        If dtBEBandejaEntrada.Rows.Count > 0 AndAlso dtBEBandejaEntrada.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.RecibidoDeAEAT Then
            Dim RutaFichero As String = dtBEBandejaEntrada.Rows(0)("FicheroRecepcion")
            ' An empty file path ends the call silently, with no error and no change to the row.
            If Length(RutaFichero) > 0 Then
                Dim Serializer As XmlSerializer = New XmlSerializer(GetType(IE103Tipo))
                Dim response As IE103Tipo
                ' FileMode.Open needs the file to exist, and Using closes the stream even when
                ' Deserialize throws.
                Using Filestream As FileStream = New FileStream(RutaFichero, FileMode.Open)
                    response = CType(Serializer.Deserialize(Filestream), IE103Tipo)
                End Using

                If Not response Is Nothing Then
                    ' GuardarFichero is False because the message already sits on disk at
                    ' FicheroRecepcion and needs no second copy.
                    Dim dataProc As New DataTratarFicheroAEAT_IE103Rc(dtBEBandejaEntrada.Rows(0)("IDEMCSBandejaEntrada"), response, False)
                    ProcessServer.ExecuteTask(Of DataTratarFicheroAEAT_IE103Rc)(AddressOf TratarFicheroAEAT_IE103Rc, dataProc, services)
                End If
            End If
        Else
            ApplicationService.GenerateError("El Fichero indicado no ha sido recibido desde la AEAT.")
        End If
    End Sub

    <Task()> Public Shared Sub TratarFicheroAEAT_IE103Rc(ByVal data As DataTratarFicheroAEAT_IE103Rc, ByVal services As ServiceProvider)
        If Not data Is Nothing AndAlso Not data.Resp Is Nothing Then
            ' A message lacking a header, a body or ComunicacionCambioDestino is skipped with no
            ' DescError recorded.
            If data.Resp.Cabecera Is Nothing OrElse data.Resp.Cuerpo Is Nothing OrElse data.Resp.Cuerpo.ComunicacionCambioDestino Is Nothing Then
            Else
                Dim oBEBandejaEntrada As New EMCSBandejaEntrada()
                Dim dtBEBandejaEntrada As DataTable = oBEBandejaEntrada.SelOnPrimaryKey(data.IDBandejaEntrada)

                ' An unknown inbox id also ends the call silently.
                If dtBEBandejaEntrada.Rows.Count = 0 Then
                    Exit Sub
                End If

                ' Clearing DescError removes any message left by an earlier attempt; the cleared
                ' value is saved only by a later UpdateTable call.
                dtBEBandejaEntrada.Rows(0)("DescError") = System.DBNull.Value

                If data.GuardarFichero Then
                    ' The row's FicheroEnvioProcesado is passed along with the message, and the
                    ' result's RutaFicheroProcesado becomes the row's FicheroRecepcion.
                    Dim dataGrabarFichero As New EMCSGeneral.DataGrabarFichero(data.Resp, enumEMCSGrabarAduanetTipoFichero.RecogidaCambioDestinoDAAInterno, True, dtBEBandejaEntrada.Rows(0)("FicheroEnvioProcesado"), False)
                    Dim response As EMCSGeneral.DataGrabarFicheroResult = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dataGrabarFichero, services)

                    dtBEBandejaEntrada.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.RecibidoDeAEAT
                    dtBEBandejaEntrada.Rows(0)("FicheroRecepcion") = response.RutaFicheroProcesado
                    ' This save runs before the ARC is checked, so the received file and state are
                    ' stored even when no DAA matches.
                    BusinessHelper.UpdateTable(dtBEBandejaEntrada)
                End If

                Dim Arc As String = data.Resp.Cuerpo.ComunicacionCambioDestino.Documento.Arc
                ' With no ARC the error is saved and the state stays RecibidoDeAEAT, so the row is
                ' not closed.
                If Length(Arc) = 0 Then
                    dtBEBandejaEntrada.Rows(0)("DescError") = ParseFormatString("No se ha indicado un ARC en el documento.")
                    BusinessHelper.UpdateTable(dtBEBandejaEntrada)
                Else
                    ' The DAA must have the ARC as reference code, internal EMCS send type and the
                    ' reception flag set; only the first matching row is updated.
                    Dim FilterCab As New Filter
                    FilterCab.Add(New FilterItem("AadReferenceCode", Arc))
                    FilterCab.Add(New FilterItem("TipoEnvioDAA", BdgDAACabecera.enumTipoEnvioDAA.EMCSInterno))
                    FilterCab.Add(New FilterItem("DaaRecepcion", True))

                    Dim dtBDGDAACabecera As DataTable = New BdgDAACabecera().Filter(FilterCab, Nothing, Nothing)
                    If dtBDGDAACabecera.Rows.Count > 0 Then
                        dtBDGDAACabecera.Rows(0)("UltimoMessageIdentifierRcCambioDest") = data.Resp.Cabecera.IdentificadorMensaje
                        ' Only the file name is stored, taken from FicheroRecepcion after any path
                        ' the save step just wrote.
                        dtBDGDAACabecera.Rows(0)("UltimoFicheroEnviadoRcCambioDest") = Path.GetFileName(dtBEBandejaEntrada.Rows(0)("FicheroRecepcion"))
                        ' Date and time are joined by one space, so date D and time T give the
                        ' text "D T".
                        dtBDGDAACabecera.Rows(0)("DateAndTimeOfValidationOfCambioDestRc") = CType(data.Resp.Cuerpo.ComunicacionCambioDestino.Atributos.FechaComunicacion, String) & Space(1) & CType(data.Resp.Cuerpo.ComunicacionCambioDestino.Atributos.HoraComunicacion, String)

                        Try
                            AdminData.BeginTx()

                            ' The DAA update is transactional. The inbox row is closed, linked and
                            ' marked processed within the same transaction.
                            BusinessHelper.UpdateTable(dtBDGDAACabecera)
                            ' Copying IDDaa links the inbox row to the DAA it changed.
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
                        ' When no DAA matches, the quoted ARC goes into DescError and the row
                        ' stays open in its current state.
                        dtBEBandejaEntrada.Rows(0)("DescError") = ParseFormatString("No se ha encontrado un DAA con el ARC {0} en el sistema.", Quoted(Arc))
                        BusinessHelper.UpdateTable(dtBEBandejaEntrada)
                    End If
                End If
            End If
        End If
    End Sub

End Class
