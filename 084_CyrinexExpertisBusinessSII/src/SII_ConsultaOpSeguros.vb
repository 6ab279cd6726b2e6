' Builds the SII query request for insurance operations for one exercise and period.
' PrepararMensajeConsultaOpSeguros reads the header view without conditions and takes the header
' from its first row via GetCabeceraConsultaOpSeguros. It builds the filter from the requested
' exercise, the period and the optional paging key via GetFiltroConsultaOpSeguros and
' GetRegistroPeriodoImpositivo. The LogProcess from services is attached to the result.
#Region "Imports"

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

#End Region

Public Class SII_ConsultaOpSeguros


    <Task()> Public Shared Function PrepararMensajeConsultaOpSeguros(ByVal data As DataConsultaSII, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As DataConsultaOpSegurosResult

        ' Ejercicio and Periodo must both be non-empty; otherwise nothing is built and the
        ' function returns Nothing.
        If Length(data.Ejercicio) > 0 AndAlso Length(data.Periodo) > 0 Then

            ' Cargar los datos relativos A LA CABECERA
            data.dtConsulta = New DataEngine().Filter(OPERACIONES_SEGUROS_VIEWS.CabeceraConsultaSII, New Filter)

            Dim lote As New LRConsultaLROperacionesSegurosType
            lote.Cabecera = ProcessServer.ExecuteTask(Of DataTable, CabeceraConsultaSii)(AddressOf GetCabeceraConsultaOpSeguros, data.dtConsulta, services)
            lote.FiltroConsulta = ProcessServer.ExecuteTask(Of DataConsultaSII, LRFiltroOperacionesSegurosType)(AddressOf GetFiltroConsultaOpSeguros, data, services)

            Dim result As New DataConsultaOpSegurosResult(lote)
            ' The result takes the LogProcess registered in services rather than a new instance.
            Dim Log As LogProcess = services.GetService(Of LogProcess)()
            result.Log = Log
            Return result

        End If

    End Function


#Region "Preparaciones"

    <Task()> Public Shared Function GetCabeceraConsultaOpSeguros(ByVal dtCabecera As DataTable, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As CabeceraConsultaSii

        ' Only the first row is used, and only NIF and name are copied into the query titular,
        ' with no representative.
        If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabecera, services) Then

            Dim reg As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCabecera.Rows(0), services)
            Dim cabecera As New CabeceraConsultaSii
            cabecera.IDVersionSii = reg.IDVersionSii
            Dim titular As New PersonaFisicaJuridicaUnicaESType
            titular.NIF = reg.Titular.NIF
            titular.NombreRazon = reg.Titular.NombreRazon
            cabecera.Titular = titular

            Return cabecera

        End If

    End Function

    <Task()> Public Shared Function GetFiltroConsultaOpSeguros(ByVal data As DataConsultaSII, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As LRFiltroOperacionesSegurosType

        Dim filtro As New LRFiltroOperacionesSegurosType
        filtro.PeriodoLiquidacion = ProcessServer.ExecuteTask(Of DataConsultaSII, RegistroSiiPeriodoLiquidacion)(AddressOf GetRegistroPeriodoImpositivo, data, services)

        ' ClavePaginacion is set only when the caller supplies one; otherwise the filter carries
        ' none.
        If Not data.ClavePaginacion Is Nothing Then
            filtro.ClavePaginacion = data.ClavePaginacion
        End If

        Return filtro

    End Function

    <Task()> Public Shared Function GetRegistroPeriodoImpositivo(ByVal data As DataConsultaSII, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As RegistroSiiPeriodoLiquidacion

        Dim reg As New RegistroSiiPeriodoLiquidacion
        reg.Ejercicio = data.Ejercicio

        Dim periodos As Hashtable = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, Hashtable)(AddressOf SIIGeneral.GetLista, enumSIIListaCodigos.Periodo, services)
        Dim pos As Integer = -1

        ' The period text is upper-cased before lookup, so "t1" and "T1" hit the same entry; a
        ' missing entry yields -1 and Periodo stays unset.
        pos = Nz(periodos.Item(UCase(data.Periodo)), -1)
        If pos <> -1 Then
            reg.Periodo = pos
        End If

        Return reg
    End Function

#End Region

End Class
