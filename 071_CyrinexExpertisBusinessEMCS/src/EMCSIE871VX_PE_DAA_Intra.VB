Option Compare Text
Imports Cyrinex.Expertis.Engine
#If Not PreApp Then
Imports Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra
#End If
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General

Public Class EMCSIE871VX_PE_DAA_Intra
#Region " Métodos Tratar Fichero "
    <Task()> Public Shared Function GetUrlService(ByVal data As Object, ByVal services As ServiceProvider) As String

        Dim strUrl As String = EMCSSettings.Ie871VX & String.Empty

        If CBool(EMCSSettings.ModoPruebas) Then
            strUrl = EMCSSettings.Ie871VXPruebas & String.Empty
            If Length(strUrl) = 0 Then ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente. Modo Pruebas.")
        End If

        If Length(strUrl) = 0 Then ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente.")

        Return strUrl

    End Function


    <Task()> Public Shared Sub TratarFicheroAEAT_IE871(ByVal data As DataTratarFicheroAEAT_IE871, ByVal services As ServiceProvider)
        If Not data Is Nothing AndAlso (Not data.Resp Is Nothing OrElse Not data.Err Is Nothing) Then

            Dim MessageIdentifier As String
            If Length(data.MessageIdentifierExpertis) > 0 Then
                MessageIdentifier = data.MessageIdentifierExpertis
            Else
                MessageIdentifier = Format(Now, ETIQ_General.FORMATO_FECHA_ID)
            End If
            Dim adapaterControlEMCS As New BdgDAAControlEMCS
            Dim DatosControlEMCS As DataDaaControlEMCS
            Dim dtControlEMCS As DataTable

            Dim Resultado As EMCSGeneral.DataGrabarFicheroResult

            Dim RutaFicheroProcesadoP As String
            If data.GuardarFichero Then
                If Not data.Err Is Nothing Then
                    Dim dt As New EMCSGeneral.DataGrabarFichero(data.Err, enumEMCSGrabarAduanetTipoFichero.PerdidasExcesosIntra, True, data.RutaFicheroEnvio, False)
                    dt.NDAA = data.NDaa
                    dt.AEATError = True
                    Resultado = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dt, services)
                ElseIf Not data.Resp Is Nothing Then
                    Dim dt As New EMCSGeneral.DataGrabarFichero(data.Resp, enumEMCSGrabarAduanetTipoFichero.PerdidasExcesosIntra, True, data.RutaFicheroEnvio, False)
                    dt.NDAA = data.NDaa
                    Resultado = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dt, services)
                End If
                DatosControlEMCS = New DataDaaControlEMCS
                DatosControlEMCS.IDDaaControl = Guid.NewGuid
                DatosControlEMCS.IDDaa = data.IDDaa
                DatosControlEMCS.Fichero = Resultado.RutaFicheroProcesado
                DatosControlEMCS.FicheroProcesado = Resultado.RutaFicheroProcesado
                DatosControlEMCS.MessageIdentifierExpertis = MessageIdentifier
                DatosControlEMCS.CodigoError = 0
                DatosControlEMCS.DescError = ParseFormatString("Recibida Respuesta Envío de Pérdidas/Excesos de DAA Intracomunitario")
                dtControlEMCS = EMCSUtilidades.ObjectToDataTable(DatosControlEMCS, True)
                adapaterControlEMCS.Update(dtControlEMCS)
                RutaFicheroProcesadoP = Resultado.RutaFicheroProcesado
            Else
                RutaFicheroProcesadoP = data.RutaFicheroEnvio
            End If

            If Not data.Err Is Nothing Then
                Dim esend As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.CD704AType = data.Err

                Dim DatosControlEMCSError As New DataDaaControlEMCS

                Dim dt704Error As DataTable
                If Not esend.Body.GenericRefusalMessage.FunctionalError Is Nothing AndAlso esend.Body.GenericRefusalMessage.FunctionalError.Count > 0 Then
                    Dim dt2 As DataTable
                    For Each DatosError As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.FunctionalErrorType In esend.Body.GenericRefusalMessage.FunctionalError
                        DatosControlEMCSError.IDDaaControl = Guid.NewGuid
                        DatosControlEMCSError.IDDaa = data.IDDaa
                        DatosControlEMCSError.Fichero = RutaFicheroProcesadoP
                        DatosControlEMCSError.FicheroProcesado = RutaFicheroProcesadoP
                        DatosControlEMCSError.MessageIdentifierExpertis = esend.Header.CorrelationIdentifier
                        DatosControlEMCSError.MessageIdentifierAEAT = esend.Header.MessageIdentifier
                        DatosControlEMCSError.CodigoError = DatosError.ErrorType
                        DatosControlEMCSError.DescError = DatosError.ErrorReason
                        DatosControlEMCSError.LocalizacionError = DatosError.ErrorLocation
                        DatosControlEMCSError.ValorOriginal = DatosError.OriginalAttributeValue

                        dt2 = EMCSUtilidades.ObjectToDataTable(DatosControlEMCSError, True)
                        If dt704Error Is Nothing Then
                            dt704Error = dt2.Clone
                        End If
                        dt704Error.ImportRow(dt2.Rows(0))
                    Next
                Else
                    DatosControlEMCSError.IDDaaControl = Guid.NewGuid
                    DatosControlEMCSError.IDDaa = data.IDDaa
                    DatosControlEMCSError.Fichero = RutaFicheroProcesadoP
                    DatosControlEMCSError.FicheroProcesado = RutaFicheroProcesadoP
                    DatosControlEMCSError.MessageIdentifierExpertis = esend.Header.CorrelationIdentifier
                    DatosControlEMCSError.MessageIdentifierAEAT = esend.Header.MessageIdentifier
                    DatosControlEMCSError.CodigoError = -1
                    DatosControlEMCSError.DescError = ParseFormatString("AEAT ha devuelto un Fichero de Error al Envío de Pérdidas/Excesos de DAA Intracomunitario")

                    Dim dt2 As DataTable = EMCSUtilidades.ObjectToDataTable(DatosControlEMCSError, True)
                    If dt704Error Is Nothing Then
                        dt704Error = dt2.Clone
                    End If
                    dt704Error.ImportRow(dt2.Rows(0))
                End If

                adapaterControlEMCS.Update(dt704Error)

                ' Errores
                Dim svc As LogProcess = services.GetService(Of LogProcess)
                Dim Errores As New ClassErrors
                Errores.MessageError = ParseFormatString("Se han producido errores en el Envío del fichero de Pérdidas/Excesos del DAA Intracomunitario")
                ReDim Preserve svc.Errors(svc.Errors.Count)
                svc.Errors(svc.Errors.Count - 1) = Errores
            Else
                Dim ereceived As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.IE871Type1 = data.Resp
                Dim adapaterCabeceraDaa As New BdgDAACabecera
                Dim dtCabDAA As DataTable = adapaterCabeceraDaa.Filter(New FilterItem("IDDaa", data.IDDaa))
                If dtCabDAA.Rows.Count > 0 Then

                    AdminData.BeginTx()

                    dtCabDAA.Rows(0).Item("UltimoMessageIdentifierPerdidasExcesos") = ereceived.Header.MessageIdentifier
                    dtCabDAA.Rows(0).Item("UltimoFicheroEnviadoPerdidasExcesos") = System.IO.Path.GetFileName(RutaFicheroProcesadoP)
                    dtCabDAA.Rows(0).Item("DateAndTimeOfValidationOfPerdidasExcesos") = Now
                    adapaterCabeceraDaa.Update(dtCabDAA)

                    DatosControlEMCS = New DataDaaControlEMCS
                    DatosControlEMCS.IDDaaControl = Guid.NewGuid
                    DatosControlEMCS.IDDaa = data.IDDaa
                    DatosControlEMCS.Fichero = RutaFicheroProcesadoP
                    DatosControlEMCS.FicheroProcesado = RutaFicheroProcesadoP
                    DatosControlEMCS.MessageIdentifierExpertis = ereceived.Header.CorrelationIdentifier
                    DatosControlEMCS.MessageIdentifierAEAT = ereceived.Header.MessageIdentifier
                    DatosControlEMCS.CodigoError = 0
                    DatosControlEMCS.DescError = ParseFormatString("Fichero de Respuesta Correcto. ID: ({0}) ", ereceived.Header.CorrelationIdentifier)
                    dtControlEMCS = EMCSUtilidades.ObjectToDataTable(DatosControlEMCS, True)
                    adapaterControlEMCS.Update(dtControlEMCS)


                    AdminData.CommitTx(True)

                End If
            End If
        End If
    End Sub

#End Region

#Region " Métodos IE871 "
    <Task()> Public Shared Function PrepararMensajePerdidasExcesosDAAIntracomunitario(ByVal IDDAA As Guid, ByVal services As ServiceProvider) As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.IE871Type

        Dim svcDataEngine As New DataEngine
        Dim dtDAA As DataTable = svcDataEngine.Filter(PERDIDAS_EXCESOS_DAA_INTRACOMUNITARIO_VIEWS.Cabecera, New FilterItem("IDDAA", IDDAA))

        If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf EMCSGeneral.ValidarDatosPerdidasExcesosDAAIntracomunitario, dtDAA, services) Then

            Dim Data As New DataProcesoEnvioPerdidasExcesosDAA(dtDAA)

            Dim IE871 As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.IE871Type = ProcessServer.ExecuteTask(Of DataProcesoEnvioPerdidasExcesosDAA, Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.IE871Type)(AddressOf EnvioPerdidasExcesosDAANodoRaiz, Data, services)

            IE871.Header = ProcessServer.ExecuteTask(Of DataProcesoEnvioPerdidasExcesosDAA, Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.HeaderType)(AddressOf EnvioPerdidasExcesosDAACab, Data, services)

            IE871.Body = ProcessServer.ExecuteTask(Of DataProcesoEnvioPerdidasExcesosDAA, Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.BodyType)(AddressOf EnvioPerdidasExcesosDAACuerpo, Data, services)

            Return IE871

        End If
    End Function

    <Task()> Public Shared Function EnvioPerdidasExcesosDAANodoRaiz(ByVal data As DataProcesoEnvioPerdidasExcesosDAA, ByVal services As ServiceProvider) As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.IE871Type
        Dim IE871 As New Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.IE871Type

        If CBool(data.dtDAA.Rows(0)("TestEMCS")) Then
            IE871.Test = EMCSSettings.IndicadorModoTest
        End If

        Return IE871
    End Function

    <Task()> Public Shared Function EnvioPerdidasExcesosDAACab(ByVal data As DataProcesoEnvioPerdidasExcesosDAA, ByVal services As ServiceProvider) As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.HeaderType
        Dim Cab As New Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.HeaderType
        Cab.MessageSender = data.dtDAA.Rows(0)("MessageSender")
        Cab.NombreSender = data.dtDAA.Rows(0)("NombreSender")
        Cab.MessageRecipient = EMCSSettings.ReceptorMensajeNDEA
        Cab.DateOfPreparation = data.dtDAA.Rows(0)("DateOfPreparation")
        If Length(data.dtDAA.Rows(0)("TimeOfPreparation")) > 0 Then Cab.TimeOfPreparation = data.dtDAA.Rows(0)("TimeOfPreparation")
        Cab.MessageIdentifier = data.dtDAA.Rows(0)("MessageIdentifier")
        Return Cab
    End Function

    <Task()> Public Shared Function EnvioPerdidasExcesosDAACuerpo(ByVal data As DataProcesoEnvioPerdidasExcesosDAA, ByVal services As ServiceProvider) As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.BodyType
        Dim Body As New Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.BodyType
        Dim EexplanationOnReasonForShortage As New Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.ExplanationOnReasonForShortageType

        EexplanationOnReasonForShortage.ConsigneeTrader = ProcessServer.ExecuteTask(Of DataProcesoEnvioPerdidasExcesosDAA, Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.ConsigneeTraderType)(AddressOf GetEnvioPerdidasExcesosDAADestinatario, data, services)
        EexplanationOnReasonForShortage.ExciseMovementEad = ProcessServer.ExecuteTask(Of DataProcesoEnvioPerdidasExcesosDAA, Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.ExciseMovementEadType)(AddressOf GetEnvioPerdidasExcesosDAADocumento, data, services)
        EexplanationOnReasonForShortage.ConsignorTrader = ProcessServer.ExecuteTask(Of DataProcesoEnvioPerdidasExcesosDAA, Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.ConsignorTraderType)(AddressOf GetEnvioPerdidasExcesosDAAExpedidor, data, services)
        EexplanationOnReasonForShortage.Analysis = ProcessServer.ExecuteTask(Of DataProcesoEnvioPerdidasExcesosDAA, Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.AnalysisType)(AddressOf GetEnvioPerdidasExcesosDAAAnalisys, data, services)
        EexplanationOnReasonForShortage.BodyAnalysis = ProcessServer.ExecuteTask(Of DataProcesoEnvioPerdidasExcesosDAA, Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.BodyAnalysisType())(AddressOf GetEnvioPerdidasExcesosDAABodyAnalisys, data, services)
        EexplanationOnReasonForShortage.DispatchImportOffice = ProcessServer.ExecuteTask(Of DataProcesoEnvioPerdidasExcesosDAA, Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.DispatchImportOfficeType)(AddressOf GetEnvioPerdidasExcesosDAAAduanaImportacion, data, services)
        Body.ExplanationOnReasonForShortage = EexplanationOnReasonForShortage

        Return Body
    End Function

    <Task()> Public Shared Function GetEnvioPerdidasExcesosDAAValidacion(ByVal data As DataProcesoEnvioPerdidasExcesosDAA, ByVal services As ServiceProvider) As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.AttributesType
        Dim attributes As New Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.AttributesType
        Return attributes
    End Function


    <Task()> Public Shared Function GetEnvioPerdidasExcesosDAADestinatario(ByVal data As DataProcesoEnvioPerdidasExcesosDAA, ByVal services As ServiceProvider) As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.ConsigneeTraderType
        Dim DatosDestinatario As New Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.ConsigneeTraderType

        DatosDestinatario.language = data.dtDAA.Rows(0)("language")

        If Length(data.dtDAA.Rows(0)("ConsigneeTraderId")) > 0 Then DatosDestinatario.Traderid = data.dtDAA.Rows(0)("ConsigneeTraderId")
        If Length(data.dtDAA.Rows(0)("ConsigneeTraderName")) > 0 Then DatosDestinatario.TraderName = data.dtDAA.Rows(0)("ConsigneeTraderName")
        If Length(data.dtDAA.Rows(0)("ConsigneeStreetName")) > 0 Then DatosDestinatario.StreetName = data.dtDAA.Rows(0)("ConsigneeStreetName")
        If Length(data.dtDAA.Rows(0)("ConsigneePostCode")) > 0 Then DatosDestinatario.Postcode = data.dtDAA.Rows(0)("ConsigneePostCode")
        If Length(data.dtDAA.Rows(0)("ConsigneeCity")) > 0 Then DatosDestinatario.City = data.dtDAA.Rows(0)("ConsigneeCity")

        If Length(DatosDestinatario.TraderName) > 0 OrElse Length(DatosDestinatario.StreetName) > 0 OrElse Length(DatosDestinatario.Postcode) > 0 OrElse Length(DatosDestinatario.City) > 0 Then

            Return DatosDestinatario

        End If

    End Function

    <Task()> Public Shared Function GetEnvioPerdidasExcesosDAADocumento(ByVal data As DataProcesoEnvioPerdidasExcesosDAA, ByVal services As ServiceProvider) As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.ExciseMovementEadType
        Dim eExciseMovementEad As New Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.ExciseMovementEadType

        eExciseMovementEad.SequenceNumber = data.dtDAA.Rows(0)("SequenceNumber")
        eExciseMovementEad.AadReferenceCode = data.dtDAA.Rows(0)("AadReferenceCode")
        Return eExciseMovementEad
    End Function

    <Task()> Public Shared Function GetEnvioPerdidasExcesosDAAExpedidor(ByVal data As DataProcesoEnvioPerdidasExcesosDAA, ByVal services As ServiceProvider) As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.ConsignorTraderType
        Dim eConsignorTrader As New Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.ConsignorTraderType

        eConsignorTrader.language = data.dtDAA.Rows(0)("language")
        eConsignorTrader.TraderExciseNumber = data.dtDAA.Rows(0)("ConsignorTraderExciseNumber")
        eConsignorTrader.TraderName = data.dtDAA.Rows(0)("ConsignorTraderName")
        eConsignorTrader.StreetName = data.dtDAA.Rows(0)("ConsignorStreetName")
        eConsignorTrader.Postcode = data.dtDAA.Rows(0)("ConsignorPostCode")
        eConsignorTrader.City = data.dtDAA.Rows(0)("ConsignorCity")

        Return eConsignorTrader

    End Function

    <Task()> Public Shared Function GetEnvioPerdidasExcesosDAAAnalisys(ByVal data As DataProcesoEnvioPerdidasExcesosDAA, ByVal services As ServiceProvider) As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.AnalysisType
        Dim eAnalysis As New Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.AnalysisType

        eAnalysis.DateOfAnalysis = data.dtDAA.Rows(0)("DateOfAnalysis")
        If Length(data.dtDAA.Rows(0)("GlobalExplanation")) > 0 Then
            eAnalysis.GlobalExplanation = New Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.LSDGlobalExplanationType
            eAnalysis.GlobalExplanation.language = data.dtDAA.Rows(0)("language")
            eAnalysis.GlobalExplanation.Value = data.dtDAA.Rows(0)("GlobalExplanation")
        End If
        Return eAnalysis

    End Function

    <Task()> Public Shared Function GetEnvioPerdidasExcesosDAABodyAnalisys(ByVal data As DataProcesoEnvioPerdidasExcesosDAA, ByVal services As ServiceProvider) As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.BodyAnalysisType()

        Dim BodyAnalysis(-1) As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.BodyAnalysisType

        Dim dt As DataTable = New DataEngine().Filter(PERDIDAS_EXCESOS_DAA_INTRACOMUNITARIO_VIEWS.Lineas, New FilterItem("IDDAA", CType(data.dtDAA.Rows(0)("IDDaa"), Guid)))

        For Each d As DataRow In dt.Rows
            Dim eBodyAnalysis As New Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.BodyAnalysisType
            eBodyAnalysis.ExciseProductCode = d("ExciseProductCode")
            eBodyAnalysis.BodyRecordUniqueReference = d("BodyRecordUniqueReference")
            If Length(d("Explanation")) > 0 Then
                eBodyAnalysis.Explanation = New Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.LSDExplanationType
                eBodyAnalysis.Explanation.language = data.dtDAA.Rows(0)("language")
                eBodyAnalysis.Explanation.Value = d("Explanation")
            End If
            If Nz(d("ActualQuantity"), 0) <> 0 Then
                eBodyAnalysis.ActualQuantity = d("ActualQuantity")
                eBodyAnalysis.ActualQuantitySpecified = True
            End If
            ReDim Preserve BodyAnalysis(BodyAnalysis.Length)
            BodyAnalysis(BodyAnalysis.Length - 1) = eBodyAnalysis
        Next

        If BodyAnalysis.Count > 0 Then Return BodyAnalysis

    End Function

    <Task()> Public Shared Function GetEnvioPerdidasExcesosDAAAduanaImportacion(ByVal data As DataProcesoEnvioPerdidasExcesosDAA, ByVal services As ServiceProvider) As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.DispatchImportOfficeType
        Dim eDispatchImportOffice As New Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.DispatchImportOfficeType

        If Length(data.dtDAA.Rows(0)("DispatchImportOfficeReferenceNumber")) > 0 Then eDispatchImportOffice.ReferenceNumber = data.dtDAA.Rows(0)("DispatchImportOfficeReferenceNumber")

        Return eDispatchImportOffice

    End Function

#End Region

#Region " Clases "

    <Serializable()> _
    Public Class DataTratarFicheroAEAT_IE871
        Public IDDaa As Guid
        Public NDaa As String
        Public Resp As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.IE871Type1
        Public Err As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.CD704AType
        Public RutaFicheroEnvio As String
        Public GuardarFichero As Boolean
        Public MessageIdentifierExpertis As String
        Public Sub New(ByVal IDDaa As Guid, ByVal NDaa As String, ByVal Resp As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.IE871Type1, ByVal Err As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.CD704AType, ByVal RutaFicheroEnvio As String, Optional ByVal GuardarFichero As Boolean = True)
            Me.IDDaa = IDDaa
            Me.NDaa = NDaa
            Me.Resp = Resp
            Me.Err = Err
            Me.RutaFicheroEnvio = RutaFicheroEnvio
            Me.GuardarFichero = GuardarFichero
        End Sub
    End Class

    <Serializable()> _
        Public Class DataProcesoEnvioPerdidasExcesosDAA
            Public dtDAA As DataTable
            Public Sub New(ByVal dtDAA As DataTable)
                Me.dtDAA = dtDAA
            End Sub
        End Class
#End Region
End Class
