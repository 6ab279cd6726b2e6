' Builds the SII cancellation message for insurance operations from a list of record IDs.
' GetMensajeBajaOpSeguros loads the matching rows from the cancellation view. It then runs
' GetCabeceraBajaOpSeguros on the first row for the header and GetRegistrosBajaOpSeguros for one
' cancellation record per row. Each step runs through ProcessServer.ExecuteTask with the same
' services, whose LogProcess collects per-record errors so the batch is not aborted. The result
' pairs the message with a Hashtable mapping each counterpart key to the row's ID, exercise and
' period.
#Region "Imports"

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

#End Region

Public Class SII_BajaOpSeguros

    <Task()> Public Shared Function GetMensajeBajaOpSeguros(ByVal data As DataBajaIdentificadores, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As DataBajaOpSegurosResult

        ' With no data or no IDs the function returns Nothing; it also returns Nothing when the
        ' view yields no rows.
        If data Is Nothing OrElse data.IDs Is Nothing OrElse data.IDs.Count = 0 Then Exit Function

        ' The limit comes from the SII parameters; if it were 500, passing 501 IDs reports the
        ' error and the caller has to page them.
        Dim NumMaximo As Integer = New SIIParametro().SIINumMaxRegistros
        If data.IDs.Count > NumMaximo Then _
            ApplicationService.GenerateError("No se pueden enviar más de {0} registros a la vez, deberá paginarlos.", Quoted(NumMaximo))

        ' The Or-joined items match any row whose ID equals one of the given values.
        Dim fil As New Filter(FilterUnionOperator.Or)
        For Each valor As String In data.IDs
            fil.Add(New FilterItem("ID", valor))
        Next

        data.dtRegistros = New DataEngine().Filter(OPERACIONES_SEGUROS_VIEWS.BajaSII, fil)
        If Not data.dtRegistros Is Nothing AndAlso data.dtRegistros.Rows.Count > 0 Then

            Dim Resultado As New BajaLROperacionesSeguros

            Resultado.Cabecera = ProcessServer.ExecuteTask(Of DataTable, CabeceraSiiBaja)(AddressOf GetCabeceraBajaOpSeguros, data.dtRegistros, services)

            Dim RegistrosSalida As DataGetRegistrosBajaOpSegurosResult = ProcessServer.ExecuteTask(Of DataTable, DataGetRegistrosBajaOpSegurosResult)(AddressOf GetRegistrosBajaOpSeguros, data.dtRegistros, services)

            Dim RegsExpertis As Hashtable
            If Not RegistrosSalida Is Nothing Then
                Resultado.RegistroLRBajaOperacionesSeguros = RegistrosSalida.RegsSII
                RegsExpertis = RegistrosSalida.RegsExpertis
            End If

            Return New DataBajaOpSegurosResult(Resultado, RegsExpertis)
        End If

    End Function

#Region "Preparaciones"

    <Task()> Public Shared Function GetCabeceraBajaOpSeguros(ByVal dtCabecera As DataTable, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As CabeceraSiiBaja

        ' Only the first row feeds the header; if validation fails, the function returns Nothing.
        If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabecera, services) Then

            Dim reg As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCabecera.Rows(0), services)
            Dim cabecera As New CabeceraSiiBaja
            cabecera.IDVersionSii = reg.IDVersionSii

            Dim titular As New PersonaFisicaJuridicaESType
            titular.NIF = reg.Titular.NIF
            titular.NombreRazon = reg.Titular.NombreRazon

            ' NIFRepresentante is set only when it is non-empty, so an empty value stays unset in
            ' the message.
            If Length(reg.Titular.NIFRepresentante) > 0 Then
                titular.NIFRepresentante = reg.Titular.NIFRepresentante
            End If

            cabecera.Titular = titular
            Return cabecera

        End If

    End Function

    <Task()> Public Shared Function GetRegistrosBajaOpSeguros(ByVal dtRegistros As DataTable, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As DataGetRegistrosBajaOpSegurosResult

        ' Rows are processed ordered by Ejercicio, then Periodo.
        Dim Registros As List(Of DataRow) = (From row As DataRow In dtRegistros Order By row("Ejercicio"), row("Periodo") Select row).ToList

        Dim RegsSii(-1) As LRBajaRegistroLROperacionesSegurosType
        Dim RegsExpertis As New Hashtable

        For Each dr As DataRow In Registros
            Try
                Dim regSII As New LRBajaRegistroLROperacionesSegurosType
                regSII.PeriodoLiquidacion = ProcessServer.ExecuteTask(Of DataRow, RegistroSiiPeriodoLiquidacion)(AddressOf SII_OpSegurosGeneral.GetRegistroPeriodoImpositivo, dr, services)
                regSII.Contraparte = ProcessServer.ExecuteTask(Of DataRow, PersonaFisicaJuridicaType)(AddressOf SII_OpSegurosGeneral.GetContraparte, dr, services)
                ' The counterpart key links the SII record to its Expertis row; two rows with the
                ' same key leave only the last one in RegsExpertis.
                Dim sKey As String = ProcessServer.ExecuteTask(Of PersonaFisicaJuridicaType, String)(AddressOf SII_OpSegurosGeneral.GetIDSIIKey, regSII.Contraparte, services)
                RegsExpertis.Item(sKey) = New DataInfoOpTrascendenciaTributaria(dr("ID"), dr("Ejercicio"), dr("Periodo"))
                ' The array grows by one per successful row, so a failing row leaves no gap.
                ReDim Preserve RegsSii(RegsSii.Length)
                RegsSii(RegsSii.Length - 1) = regSII
            Catch ex As Exception
                Dim Err As New ClassErrors
                Err.MessageError = ParseFormatString(AdminData.GetMessageText("Se ha producido un error al enviar el Registro {0} {1} ({2}), no se enviará:{3}{4}"), dr("ContraparteNIF"), dr("ContraparteNombreRazon"), dr("Ejercicio"), ControlChars.NewLine, ex.Message)
                Dim Log As LogProcess = services.GetService(Of LogProcess)()
                ReDim Preserve Log.Errors(Log.Errors.Count)
                Log.Errors(Log.Errors.Count - 1) = Err
            End Try
        Next

        Return New DataGetRegistrosBajaOpSegurosResult(RegsSii, RegsExpertis)

    End Function
#End Region

End Class
