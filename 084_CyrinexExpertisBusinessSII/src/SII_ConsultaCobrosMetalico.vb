' Builds the request for querying cash-payment records (cobros metálico) from the SII service;
' nothing is sent here. PrepararMensajeConsultaCobrosMetalico is the entry point: it loads the
' header table into data.dtConsulta, then builds the header and the query filter, each through
' ProcessServer.ExecuteTask. GetFiltroConsultaCobrosMetalico in turn calls
' GetRegistroPeriodoImpositivo and GetContraparte. Each builder returns Nothing when its required
' input is missing or invalid, and its caller stores that Nothing as it is.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

''' <summary>
''' Holds the built query request, plus the service URL and the log for whoever sends it; the
''' constructor sets only RegistrosCI.
''' </summary>
<Serializable()> _
Public Class DataConsultaCobrosMetalicoResult
    Public RegistrosCI As LRConsultaCobrosMetalicoType
    Public UrlServicio As String
    Public Log As LogProcess
    Public Sub New(ByVal RegistrosCI As LRConsultaCobrosMetalicoType)
        Me.RegistrosCI = RegistrosCI
    End Sub

End Class


Public Class SII_ConsultaCobrosMetalico

    ''' <summary>
    ''' Needs both Ejercicio and Periodo non-empty; otherwise the function reaches its end without a
    ''' Return and yields Nothing.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeConsultaCobrosMetalico(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As DataConsultaCobrosMetalicoResult
        If Length(data.Ejercicio) > 0 AndAlso Length(data.Periodo) > 0 Then
            ' The view is read through a Filter with no conditions added, and the result replaces
            ' any previous dtConsulta; only its first row is used later.
            data.dtConsulta = New DataEngine().Filter(COBROS_METALICO_VIEWS.CabeceraConsultaSII, New Filter)

            Dim ConsultaSII As New LRConsultaCobrosMetalicoType
            ConsultaSII.Cabecera = ProcessServer.ExecuteTask(Of DataTable, CabeceraConsultaSii)(AddressOf GetCabeceraConsultaCobrosMetalico, data.dtConsulta, services)
            ConsultaSII.FiltroConsulta = ProcessServer.ExecuteTask(Of DataConsultaSII, LRFiltroCobrosMetalicoType)(AddressOf GetFiltroConsultaCobrosMetalico, data, services)

            Dim res As New DataConsultaCobrosMetalicoResult(ConsultaSII)
            ' The log is taken from the same ServiceProvider the sub-tasks received, so the caller
            ' sees what they logged.
            res.Log = services.GetService(Of LogProcess)()
            Return res
        Else
            ' Todo hay que informarlo!
        End If
    End Function

    ''' <summary>
    ''' Returns Nothing when SIIGeneral.ValidarDatosCabecera rejects the table; otherwise only
    ''' Rows(0) is read, so an empty table must be rejected by that check.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraConsultaCobrosMetalico(ByVal dtCabecera As DataTable, ByVal services As ServiceProvider) As CabeceraConsultaSii
        If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabecera, services) Then
            Dim Cabecera As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCabecera.Rows(0), services)

            Dim result As New CabeceraConsultaSii
            ' The numeric version from the shared header is cast straight to the service enum, so
            ' the two must share values.
            result.IDVersionSii = CType(Cabecera.IDVersionSii, VersionSiiType)

            Dim Persona As New PersonaFisicaJuridicaUnicaESType
            Persona.NIF = Cabecera.Titular.NIF
            Persona.NombreRazon = Cabecera.Titular.NombreRazon

            result.Titular = Persona
            Return result
        Else
        End If
    End Function

    <Task()> Public Shared Function GetFiltroConsultaCobrosMetalico(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As LRFiltroCobrosMetalicoType
        Dim Filtro As New LRFiltroCobrosMetalicoType

        Filtro.PeriodoLiquidacion = ProcessServer.ExecuteTask(Of DataConsultaSII, RegistroSiiPeriodoLiquidacion)(AddressOf GetRegistroPeriodoImpositivo, data, services)
        Filtro.Contraparte = ProcessServer.ExecuteTask(Of DataConsultaSII, ContraparteConsultaType)(AddressOf GetContraparte, data, services)
        ' Nz maps a null date to Date.MinValue, so the range is created when at least one bound is
        ' set.
        If Nz(data.FechaPresentacionDesde, Date.MinValue) <> Date.MinValue OrElse Nz(data.FechaPresentacionHasta, Date.MinValue) <> Date.MinValue Then
            Filtro.FechaPresentacion = New RangoFechaPresentacionType
            ' The time-only literal is Date.MinValue, so each bound is written only when set. With
            ' only Desde set, Hasta stays unset.
            If data.FechaPresentacionDesde <> #12:00:00 AM# Then Filtro.FechaPresentacion.Desde = Format$(data.FechaPresentacionDesde, SII_ETIQ_General.FORMATO_FECHAS)
            If data.FechaPresentacionHasta <> #12:00:00 AM# Then Filtro.FechaPresentacion.Hasta = Format$(data.FechaPresentacionHasta, SII_ETIQ_General.FORMATO_FECHAS)
        End If

        ' The flag is copied even when false, so CobroModificado is sent only when the caller
        ' asked for it; True maps to S and False to N.
        Filtro.CobroModificadoSpecified = data.FacturaModificadaSpecified
        If Filtro.CobroModificadoSpecified Then
            If data.FacturaModificada Then
                Filtro.CobroModificado = FacturaModificadaType.S
            Else
                Filtro.CobroModificado = FacturaModificadaType.N
            End If
        End If

        If data.ClavePaginacion IsNot Nothing Then Filtro.ClavePaginacion = data.ClavePaginacion

        Return Filtro
    End Function

    ''' <summary>
    ''' Ejercicio is always copied, but Periodo is set only when the code list knows the value.
    ''' </summary>
    <Task()> Public Shared Function GetRegistroPeriodoImpositivo(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As RegistroSiiPeriodoLiquidacion
        Dim PeriodoImpositivo As New RegistroSiiPeriodoLiquidacion
        PeriodoImpositivo.Ejercicio = data.Ejercicio

        Dim hLista As Hashtable = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, Hashtable)(AddressOf SIIGeneral.GetLista, enumSIIListaCodigos.Periodo, services)
        Dim CodPeriodo As Integer = -1
        ' Hashtable keys match case-sensitively despite Option Compare Text, hence UCase. A period
        ' missing from the list gives Nothing, which Nz turns into -1, and that leaves Periodo at
        ' its enum default.
        CodPeriodo = Nz(hLista.Item(UCase(data.Periodo)), -1)
        If CodPeriodo <> -1 Then PeriodoImpositivo.Periodo = CType(CodPeriodo, TipoPeriodoType)

        Return PeriodoImpositivo
    End Function

    ''' <summary>
    ''' Returns Nothing when all four counterpart fields are empty. If any one is filled, a
    ''' counterpart is built, and NombreRazon is copied even when empty.
    ''' </summary>
    <Task()> Public Shared Function GetContraparte(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As ContraparteConsultaType
        If Length(data.ContraparteNombreRazon) > 0 OrElse _
            Length(data.ContraparteCodigoISO) > 0 OrElse _
            Length(data.ContraparteTipoID) > 0 OrElse _
            Length(data.ContraparteDocumentoID) > 0 Then
            ' Dentro del Elemento Contraparte es obligatorio informar el elemento NombreRazon
            Dim Contraparte As New ContraparteConsultaType
            Contraparte.NombreRazon = data.ContraparteNombreRazon

            Dim drContraparteID As DataRow = ProcessServer.ExecuteTask(Of DataConsultaSII, DataRow)(AddressOf SIIAuxTypes.PrepararDatosContraparteID, data, services)
            ' The ID comes back untyped. The shared IDOtroType must be converted to the service's
            ' own type, while any other object is assigned to Item unchanged.
            Dim oContraparteID As Object = ProcessServer.ExecuteTask(Of DataRow, Object)(AddressOf SIIAuxTypes.GetContraparteID, drContraparteID, services)
            If Not oContraparteID Is Nothing Then
                ' Sólo puede informarse uno de los elementos: NIF o IDOtro 
                If TypeOf oContraparteID Is SIIAuxTypes.IDOtroType Then
                    Contraparte.Item = ProcessServer.ExecuteTask(Of SIIAuxTypes.IDOtroType, IDOtroType)(AddressOf SII_CobrosMetalicoGeneral.ConvertirOtroID, CType(oContraparteID, SIIAuxTypes.IDOtroType), services)
                Else
                    Contraparte.Item = oContraparteID
                End If
            End If

            Return Contraparte
        Else
            ' No informamos la contraparte
        End If
    End Function

End Class
