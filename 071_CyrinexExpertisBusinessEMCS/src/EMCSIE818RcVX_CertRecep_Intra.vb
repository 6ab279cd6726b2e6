' Handles incoming IE818 report-of-receipt messages. A stored XML file referenced by an inbox row
' is deserialized into a CD818AType and handed to the processing task. That task copies the
' receipt results onto the matching DAA header and its lines. The EMCSBandejaEntrada inbox row is
' the shared state: it must be in RecibidoDeAEAT before reprocessing, and it is closed and linked
' to the DAA when the updates commit. If no DAA matches the message's ARC, only an error
' description is stored on it.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.EMCS.IE818Rc_CertRecep_Intra

Public Class EMCSIE818RcVX_CertRecep_Intra

#Region " URLs "

    ''' <summary>
    ''' Returns the configured address, or the test address when ModoPruebas is true. In test mode
    ''' an empty test address raises the test-specific error before the general empty check.
    ''' </summary>
    <Task()> Public Shared Function GetUrlService(ByVal data As Object, ByVal services As ServiceProvider) As String
        Dim strURLService As String = EMCSSettings.Ie818RcVX & String.Empty

        If CBool(EMCSSettings.ModoPruebas) Then
            strURLService = EMCSSettings.Ie818RcVXPruebas & String.Empty
            If Length(strURLService) = 0 Then
                ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente. Modo Pruebas.")
            End If
        End If

        If Length(strURLService) = 0 Then
            ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente.")
        End If

        Return strURLService

    End Function

#End Region

#Region " Procesar "

    ''' <summary>
    ''' Reprocesses a file that was already received. The inbox row must exist and be in
    ''' RecibidoDeAEAT, otherwise an error is raised. An empty FicheroRecepcion or a null
    ''' deserialization result ends the call with no change.
    ''' </summary>
    <Task()> Public Shared Sub ProcesarXMLFicheroAEAT_IE818Rc(ByVal IDBandejaEntrada As Guid, ByVal services As ServiceProvider)

        Dim objBE As New EMCSBandejaEntrada
        Dim dt As DataTable = objBE.SelOnPrimaryKey(IDBandejaEntrada)

        If dt.Rows.Count > 0 AndAlso dt.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.RecibidoDeAEAT Then
            Dim fileRecep As String = dt.Rows(0)("FicheroRecepcion")
            If Length(fileRecep) > 0 Then
                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(CD818AType))
                ' The stream is closed in the Finally, so the file is released even when
                ' deserialization throws; the exception still propagates.
                Dim fs As New IO.FileStream(fileRecep, IO.FileMode.Open)
                Dim XMLFic As CD818AType = Nothing
                Try
                    XMLFic = serializer.Deserialize(fs)
                Finally
                    fs.Close()
                End Try
                If Not XMLFic Is Nothing Then
                    ' GuardarFichero is False because the file already sits at FicheroRecepcion,
                    ' so it is neither written again nor has its state reset.
                    Dim data As New DataTratarFicheroAEAT_IE818Rc(IDBandejaEntrada, XMLFic, False)
                    ProcessServer.ExecuteTask(Of DataTratarFicheroAEAT_IE818Rc)(AddressOf TratarFicheroAEAT_IE818Rc _
                                                                  , data, services)
                End If
            End If
        Else
            ApplicationService.GenerateError("El Fichero indicado no ha sido recibido desde la AEAT.")
        End If

    End Sub

    ''' <summary>
    ''' Applies one parsed message to the inbox row named by IDBandejaEntrada. An incomplete message
    ''' or a missing inbox row ends the call silently, with no error recorded.
    ''' </summary>
    <Task()> Public Shared Sub TratarFicheroAEAT_IE818Rc(ByVal data As DataTratarFicheroAEAT_IE818Rc, ByVal services As ServiceProvider)

        If data Is Nothing OrElse data.Resp Is Nothing OrElse data.Resp.Header Is Nothing OrElse data.Resp.Body Is Nothing OrElse _
           data.Resp.Body.AcceptedOrRejectedReportOfReceipt Is Nothing Then
            Exit Sub
        End If

        Dim objBE As New EMCSBandejaEntrada
        Dim dt As DataTable = objBE.SelOnPrimaryKey(data.IDBandejaEntrada)

        If dt.Rows.Count = 0 Then
            Exit Sub
        End If

        ' Cleared first so an earlier failure text does not outlive a successful run; the
        ' not-found branch writes a new one.
        dt.Rows(0)("DescError") = DBNull.Value

        If data.GuardarFichero Then
            ' Saving the message yields the stored file's path, which becomes FicheroRecepcion.
            ' The state is reset to RecibidoDeAEAT, which is what is persisted if the DAA lookup
            ' later fails.
            Dim dataG As New EMCSGeneral.DataGrabarFichero(data.Resp, enumEMCSGrabarAduanetTipoFichero.RecogidaCertifRecepcionIntra, True, dt.Rows(0)("FicheroEnvioProcesado"), False)
            Dim resGuardarFich As EMCSGeneral.DataGrabarFicheroResult = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dataG, services)

            dt.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.RecibidoDeAEAT
            dt.Rows(0)("FicheroRecepcion") = resGuardarFich.RutaFicheroProcesado
        End If

        ' Finds the DAA by ARC among intra-community shipments not flagged as reception DAAs; if
        ' several match, only the first is updated.
        Dim objFilBdgDAACab As New Engine.Filter
        objFilBdgDAACab.Add(New Engine.FilterItem("AadReferenceCode", data.Resp.Body.AcceptedOrRejectedReportOfReceipt.ExciseMovementEaad.AadReferenceCode))
        objFilBdgDAACab.Add(New Engine.FilterItem("TipoEnvioDAA", BdgDAACabecera.enumTipoEnvioDAA.EMCSIntracomunitario))
        objFilBdgDAACab.Add(New Engine.FilterItem("DaaRecepcion", False))
        Dim dtBdgDAACab As DataTable = New BdgDAACabecera().Filter(objFilBdgDAACab, Nothing, Nothing)
        If dtBdgDAACab.Rows.Count > 0 Then

            If Not data.Resp.Body.AcceptedOrRejectedReportOfReceipt.ConsigneeTrader Is Nothing Then
                ' The consignee's trader id is stored on the inbox row, not on the DAA header.
                dt.Rows(0)("SYNOLORDestinatario") = data.Resp.Body.AcceptedOrRejectedReportOfReceipt.ConsigneeTrader.Traderid
            End If
            dtBdgDAACab.Rows(0)("FechaRecepcion") = data.Resp.Body.AcceptedOrRejectedReportOfReceipt.ReportOfReceipt.DateOfArrivalOfExciseProducts


            ' Each conclusion maps to the number in its enum name, e.g. Item21 stores 21; any
            ' other value leaves ResultadoRecepcion unchanged.
            Select Case data.Resp.Body.AcceptedOrRejectedReportOfReceipt.ReportOfReceipt.GlobalConclusionOfReceipt
                Case IE818Rc_CertRecep_Intra.GlobalConclusionOfReceipt.Item1
                    dtBdgDAACab.Rows(0)("ResultadoRecepcion") = 1
                Case IE818Rc_CertRecep_Intra.GlobalConclusionOfReceipt.Item2
                    dtBdgDAACab.Rows(0)("ResultadoRecepcion") = 2
                Case IE818Rc_CertRecep_Intra.GlobalConclusionOfReceipt.Item21
                    dtBdgDAACab.Rows(0)("ResultadoRecepcion") = 21
                Case IE818Rc_CertRecep_Intra.GlobalConclusionOfReceipt.Item22
                    dtBdgDAACab.Rows(0)("ResultadoRecepcion") = 22
                Case IE818Rc_CertRecep_Intra.GlobalConclusionOfReceipt.Item23
                    dtBdgDAACab.Rows(0)("ResultadoRecepcion") = 23
                Case IE818Rc_CertRecep_Intra.GlobalConclusionOfReceipt.Item3
                    dtBdgDAACab.Rows(0)("ResultadoRecepcion") = 3
                Case IE818Rc_CertRecep_Intra.GlobalConclusionOfReceipt.Item4
                    dtBdgDAACab.Rows(0)("ResultadoRecepcion") = 4
            End Select

            If Not data.Resp.Body.AcceptedOrRejectedReportOfReceipt.ReportOfReceipt.ComplementaryInformation Is Nothing Then
                If Length(data.Resp.Body.AcceptedOrRejectedReportOfReceipt.ReportOfReceipt.ComplementaryInformation.Value) > 0 Then
                    dtBdgDAACab.Rows(0)("InformacionComplementaria") = data.Resp.Body.AcceptedOrRejectedReportOfReceipt.ReportOfReceipt.ComplementaryInformation.Value
                End If
            End If

            Dim dtBdgDAALin As DataTable = Nothing
            If Not data.Resp.Body.AcceptedOrRejectedReportOfReceipt.BodyReportOfReceipt Is Nothing AndAlso data.Resp.Body.AcceptedOrRejectedReportOfReceipt.BodyReportOfReceipt.Count > 0 Then
                ' All lines of the DAA are loaded once. Each message line is matched by comparing
                ' NumeroRegistro and BodyRecordUniqueReference as numbers through Val, so a
                ' reference "007" matches record number 7. Only the first matching line is
                ' updated, and unmatched message lines are ignored.
                dtBdgDAALin = New BdgDAALinea().Filter(New GuidFilterItem("IDDAA", dtBdgDAACab.Rows(0)("IDDaa")), Nothing, Nothing)
                For Each linFic As BodyReportOfReceiptType In data.Resp.Body.AcceptedOrRejectedReportOfReceipt.BodyReportOfReceipt
                    Dim rows As List(Of DataRow) = (From lin In dtBdgDAALin Where Val(lin("NumeroRegistro")) = Val(linFic.BodyRecordUniqueReference) Select lin).ToList
                    If Not rows Is Nothing AndAlso rows.Count > 0 Then
                        ' When the indicator is present the flag becomes True. Otherwise the
                        ' stored flag is kept, and it still decides whether the quantity below is
                        ' written.
                        If linFic.IndicatorOfShortageOrExcessSpecified Then rows(0)("TienePerdidasExcesos") = linFic.IndicatorOfShortageOrExcessSpecified
                        If CBool(Nz(rows(0)("TienePerdidasExcesos"), False)) AndAlso linFic.ObservedShortageOrExcessSpecified Then
                            ' An excess (E) is stored as a positive amount and any other indicator
                            ' as a negative one, e.g. an observed 12.5 with a shortage indicator
                            ' becomes -12.5.
                            rows(0)("QExcesoFalta") = IIf(linFic.IndicatorOfShortageOrExcess = IE818Rc_CertRecep_Intra.IndicatorOfShortageOrExcess.E, Math.Abs(linFic.ObservedShortageOrExcess), Decimal.MinusOne * Math.Abs(linFic.ObservedShortageOrExcess))
                        End If

                        If linFic.RefusedQuantitySpecified Then
                            rows(0)("QRechazada") = linFic.RefusedQuantity
                        End If
                        If Not linFic.UnsatisfactoryReason Is Nothing AndAlso linFic.UnsatisfactoryReason.Count > 0 Then
                            ' Only the first unsatisfactory reason and its non-empty complementary
                            ' text are kept.
                            rows(0)("RazonInsatisfaccion") = linFic.UnsatisfactoryReason(0).UnsatisfactoryReasonCode
                            If Not linFic.UnsatisfactoryReason(0).ComplementaryInformation Is Nothing _
                                    AndAlso Length(linFic.UnsatisfactoryReason(0).ComplementaryInformation.Value) > 0 Then
                                rows(0)("RazonInsatisfaccionInfoExtra") = linFic.UnsatisfactoryReason(0).ComplementaryInformation.Value
                            End If
                        End If
                    End If
                Next
            End If

            ' Header, lines and the inbox row are saved in one transaction.
            Try
                AdminData.BeginTx()
                BusinessHelper.UpdateTable(dtBdgDAACab)
                If Not dtBdgDAALin Is Nothing Then BusinessHelper.UpdateTable(dtBdgDAALin)
                ' The inbox row is linked and closed only inside the transaction, so it stays open
                ' if the header or line update fails.
                dt.Rows(0)("IDDaa") = dtBdgDAACab.Rows(0)("IDDaa")
                dt.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.Cerrado
                dt.Rows(0)("FicheroRecepcionProcesado") = dt.Rows(0)("FicheroRecepcion")
                dt.Rows(0)("MessageIdentifierAEAT") = data.Resp.Header.MessageIdentifier
                BusinessHelper.UpdateTable(dt)
                AdminData.CommitTx(True)
            Catch ex As Exception
                ' On failure, all updates made so far in the transaction are rolled back and the
                ' exception goes to the caller.
                AdminData.RollBackTx()
                Throw ex
            End Try
        Else
            ' With no matching DAA, only the inbox row is saved. It carries the quoted ARC in
            ' DescError and keeps its current state.
            dt.Rows(0)("DescError") = ParseFormatString("No se ha encontrado un DAA con el ARC {0} en el sistema.", Quoted(data.Resp.Body.AcceptedOrRejectedReportOfReceipt.ExciseMovementEaad.AadReferenceCode))
            BusinessHelper.UpdateTable(dt)
        End If

    End Sub


    ''' <summary>
    ''' Input for TratarFicheroAEAT_IE818Rc: the inbox row id, the parsed message, and whether to
    ''' save the message first, which defaults to True.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarFicheroAEAT_IE818Rc

        Public IDBandejaEntrada As Guid
        Public Resp As CD818AType
        Public GuardarFichero As Boolean

        Public Sub New(ByVal IDBandejaEntrada As Guid, ByVal Resp As CD818AType, _
                       Optional ByVal GuardarFichero As Boolean = True)

            Me.Resp = Resp
            Me.IDBandejaEntrada = IDBandejaEntrada
            Me.GuardarFichero = GuardarFichero

        End Sub

    End Class

#End Region

End Class
