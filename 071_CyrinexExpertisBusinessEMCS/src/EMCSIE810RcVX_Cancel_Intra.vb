' Processes AEAT confirmations of cancellation (ConfirmationOfCancellationOfEaad) for received
' intra-community excise documents, and resolves the service URL used to reach AEAT.
' ProcesarXMLFicheroAEAT_IE810Rc loads an inbox row in state RecibidoDeAEAT, deserializes its
' stored file into CD810AType and calls TratarFicheroAEAT_IE810Rc without re-saving the file.
' TratarFicheroAEAT_IE810Rc can first store the response, then reads the ARC and finds the
' matching received intra-community DAA. On that DAA it writes the message identifier, file name,
' validation time, reason code and complementary text. It then closes the inbox row in one
' transaction, and lookup failures go to DescError.
Option Compare Text

Imports System.IO
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class EMCSIE810RcVX_Cancel_Intra

#Region "Envío Fichero AEAT"

    ''' <summary>
    ''' The test URL overrides the production one when ModoPruebas is set. Either URL left empty
    ''' raises an error. Appending String.Empty turns a Nothing setting into an empty string before
    ''' the Length check.
    ''' </summary>
    <Task()> Public Shared Function GetUrlService(ByVal data As Object, ByVal services As ServiceProvider) As String
        Dim txtUrl As String = EMCSSettings.Ie810RcVX & String.Empty
        If EMCSSettings.ModoPruebas Then
            txtUrl = EMCSSettings.Ie810RcVXPruebas & String.Empty
            If Length(txtUrl) = 0 Then
                ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente. Modo Pruebas.")
            End If
        End If

        If Length(txtUrl) = 0 Then ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente.")
        Return txtUrl
    End Function

#End Region

#Region " Procesar Fichero "

    ''' <summary>
    ''' Task input: inbox row key, deserialized cancellation response, and whether to store the
    ''' response as a file before processing. GuardarFichero defaults to True.
    ''' </summary>
    <Serializable()> Public Class DataTratarFicheroAEAT_IE810Rc
        Public IDBandejaEntrada As Guid
        Public Resp As IE810Rc_Cancel_Intra.CD810AType
        Public GuardarFichero As Boolean
        Public Sub New(ByVal IDBandejaEntrada As Guid, _
                       ByVal Resp As IE810Rc_Cancel_Intra.CD810AType, _
                       Optional ByVal GuardarFichero As Boolean = True)
            Me.IDBandejaEntrada = IDBandejaEntrada
            Me.Resp = Resp
            Me.GuardarFichero = GuardarFichero
        End Sub
    End Class

    <Task()> Public Shared Sub ProcesarXMLFicheroAEAT_IE810Rc(ByVal IDBandejaEntrada As Guid, ByVal services As ServiceProvider)
        Dim BE As New EMCSBandejaEntrada
        Dim dt As DataTable = BE.SelOnPrimaryKey(IDBandejaEntrada)
        ' Any state other than RecibidoDeAEAT, or a missing row, raises the error. An empty file
        ' path ends the call silently.
        If dt.Rows.Count > 0 AndAlso dt.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.RecibidoDeAEAT Then
            Dim ficheroEntrada As String = CType(dt.Rows(0)("FicheroRecepcion"), String)
            If Length(ficheroEntrada) > 0 Then
                Dim x As XmlSerializer = New XmlSerializer(GetType(IE810Rc_Cancel_Intra.CD810AType))
                ' FileMode.Open fails if the stored file no longer exists. Closing in Finally
                ' releases the file even when deserialization throws.
                Dim stream As FileStream = New FileStream(ficheroEntrada, FileMode.Open)
                Dim resp As IE810Rc_Cancel_Intra.CD810AType
                Try
                    resp = x.Deserialize(stream)
                Finally
                    stream.Close()
                End Try
                If Not resp Is Nothing Then
                    ' Passing False keeps the file already on disk as FicheroRecepcion instead of
                    ' storing another copy.
                    Dim p As New EMCSIE810RcVX_Cancel_Intra.DataTratarFicheroAEAT_IE810Rc(dt.Rows(0)("IDEMCSBandejaEntrada"), resp, False)
                    ProcessServer.ExecuteTask(Of EMCSIE810RcVX_Cancel_Intra.DataTratarFicheroAEAT_IE810Rc)(AddressOf TratarFicheroAEAT_IE810Rc, p, services)
                End If
            End If
        Else
            ApplicationService.GenerateError("El Fichero indicado no ha sido recibido desde la AEAT.")
        End If
    End Sub

    <Task()> Public Shared Sub TratarFicheroAEAT_IE810Rc(ByVal data As DataTratarFicheroAEAT_IE810Rc, ByVal services As ServiceProvider)
        ' Messages without header, body or cancellation confirmation are ignored, and the inbox
        ' row stays unchanged.
        If data Is Nothing OrElse data.Resp Is Nothing OrElse (data.Resp.Header Is Nothing OrElse data.Resp.Body Is Nothing OrElse _
            (data.Resp.Body.ConfirmationOfCancellationOfEaad Is Nothing)) Then
            Exit Sub
        End If

        Dim bndEntrada As New EMCSBandejaEntrada
        Dim dataBEntrada As DataTable = bndEntrada.SelOnPrimaryKey(data.IDBandejaEntrada)
        If dataBEntrada.Rows.Count = 0 Then Exit Sub
        ' Clearing DescError takes effect only when a later UpdateTable saves the row. A
        ' successful run or a new error replaces any earlier message.
        dataBEntrada.Rows(0)("DescError") = DBNull.Value
        ' Copiamos el fichero recibido en el directorio de fiheros de entrada
        If data.GuardarFichero Then
            ' The file is stored and the row is saved right away with RecibidoDeAEAT and the new
            ' path. This save is independent of the transaction below.
            Dim paramGrabar As New EMCSGeneral.DataGrabarFichero(data.Resp, enumEMCSGrabarAduanetTipoFichero.RecogidaCancelDAAIntra, True, dataBEntrada.Rows(0)("FicheroEnvioProcesado"), False)
            Dim resultGrabar As EMCSGeneral.DataGrabarFicheroResult = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, paramGrabar, services)
            dataBEntrada.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.RecibidoDeAEAT
            dataBEntrada.Rows(0)("FicheroRecepcion") = resultGrabar.RutaFicheroProcesado
            BusinessHelper.UpdateTable(dataBEntrada)
        End If

        ' With no ARC there is nothing to match. The error is saved and the row keeps its state.
        Dim ARC As String = data.Resp.Body.ConfirmationOfCancellationOfEaad.ExciseMovementEaad.AadReferenceCode
        If Length(ARC) = 0 Then
            dataBEntrada.Rows(0)("DescError") = ParseFormatString("No se ha indicado un ARC en el documento.")
            BusinessHelper.UpdateTable(dataBEntrada)
            Exit Sub
        End If

        'Buscar el DAA por ARC
        Dim oFAad As New Filter
        ' The DAA must share the ARC, be an intra-community EMCS shipment and be a received DAA.
        ' Only the first matching row is updated.
        oFAad.Add(New FilterItem("AadReferenceCode", ARC))
        oFAad.Add(New FilterItem("TipoEnvioDAA", BdgDAACabecera.enumTipoEnvioDAA.EMCSIntracomunitario))
        oFAad.Add(New FilterItem("DaaRecepcion", True))
        Dim dataGestion As DataTable = New BdgDAACabecera().Filter(oFAad)
        If dataGestion.Rows.Count > 0 Then
            ' Actualizamos la gestión
            dataGestion.Rows(0)("UltimoMessageIdentifierRcCancelacion") = data.Resp.Header.MessageIdentifier
            ' Stores only the file name of the received response, without its directory.
            dataGestion.Rows(0)("UltimoFicheroEnviadoRcCancelacion") = Path.GetFileName(CType(dataBEntrada.Rows(0)("FicheroRecepcion"), String))
            ' The validation time is copied only when the Specified flag says the optional element
            ' was present. Otherwise the DAA keeps its previous value.
            If data.Resp.Body.ConfirmationOfCancellationOfEaad.Attributes.DateAndTimeOfValidationOfCancellationSpecified Then
                dataGestion.Rows(0)("DateAndTimeOfValidationOfCancellationRc") = data.Resp.Body.ConfirmationOfCancellationOfEaad.Attributes.DateAndTimeOfValidationOfCancellation
            End If
            ' ResultadoCancelacion receives the cancellation reason code from the message.
            dataGestion.Rows(0)("ResultadoCancelacion") = data.Resp.Body.ConfirmationOfCancellationOfEaad.Cancellation.CancellationReasonCode
            ' Complementary text is written only when present and non-empty, so an earlier value
            ' is not blanked out.
            If Not data.Resp.Body.ConfirmationOfCancellationOfEaad.Cancellation.ComplementaryInformation Is Nothing AndAlso _
                Length(data.Resp.Body.ConfirmationOfCancellationOfEaad.Cancellation.ComplementaryInformation.Value) > 0 Then
                dataGestion.Rows(0)("InformacionComplementariaCancel") = data.Resp.Body.ConfirmationOfCancellationOfEaad.Cancellation.ComplementaryInformation.Value
            End If

            ' The DAA update and the inbox row are saved in one transaction.
            Try
                AdminData.BeginTx()
                BusinessHelper.UpdateTable(dataGestion)
                ' Links the inbox row to the DAA, marks it Cerrado and records the processed file.
                ' All of this commits together with the DAA changes, or is rolled back with them
                ' before the exception is rethrown.
                dataBEntrada.Rows(0)("IDDaa") = dataGestion.Rows(0)("IDDaa")
                dataBEntrada.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.Cerrado
                dataBEntrada.Rows(0)("FicheroRecepcionProcesado") = dataBEntrada.Rows(0)("FicheroRecepcion")
                BusinessHelper.UpdateTable(dataBEntrada)
                AdminData.CommitTx(True)
            Catch ex As Exception
                AdminData.RollBackTx()
                Throw ex
            End Try
        Else
            ' The unmatched ARC is quoted in the error. The row remains RecibidoDeAEAT, so it can
            ' be processed again later through ProcesarXMLFicheroAEAT_IE810Rc.
            dataBEntrada.Rows(0)("DescError") = ParseFormatString("No se ha encontrado un DAA con el ARC {0} en el sistema.", Quoted(ARC))
            BusinessHelper.UpdateTable(dataBEntrada)
        End If
    End Sub

#End Region

End Class
