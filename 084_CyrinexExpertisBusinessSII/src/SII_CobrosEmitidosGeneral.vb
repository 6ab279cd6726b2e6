' Builds the request message for querying collections on issued invoices from the SII, and defines
' the serializable carriers passed between the SII query, submission and response steps.
' PrepararMensajeConsultaCobrosEmitidos loads the header view into the caller's data, then runs
' the header task and the filter task through ProcessServer. The header task validates the table
' and copies the version and owner into the query header. The filter task builds the invoice
' identifier from the counterparty, series number and issue date. GetIDSIIKey turns such an
' identifier into an uppercase delimited string key.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.CobrosEmitidos
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports System.Web


Public Class SII_CobrosEmitidosGeneral

    ''' <summary>
    ''' Upper-casing every field makes keys built from the same invoice match even when the letter
    ''' case differs between sources.
    ''' </summary>
    <Task()> Public Shared Function GetIDSIIKey(ByVal IDSII As CobrosEmitidos.IDFacturaExpedidaBCType, ByVal services As ServiceProvider) As String
        Dim Campos(3) As String
        Campos(0) = UCase(IDSII.IDEmisorFactura.NIF)
        Campos(1) = UCase(IDSII.NumSerieFacturaEmisor)
        Campos(2) = UCase(IDSII.FechaExpedicionFacturaEmisor)
        Return String.Join(SII_ETIQ_General.DELIMITADOR_CAMPOS_IDSII, Campos)
    End Function

End Class

<Serializable()> Public Class DataConsultaCobrosEmitidosResult

    Public Cobros As CobrosEmitidos.ConsultaCobrosType
    Public UrlServicio As String
    Public Log As LogProcess

    Public Sub New(ByVal Cobros As ConsultaCobrosType)
        Me.Cobros = Cobros
    End Sub

End Class

Public Class SII_ConsultaCobrosEmitidos

    <Task()> Public Shared Function PrepararMensajeConsultaCobrosEmitidos(ByVal data As DataConsultaSIIVencimientos, ByVal services As ServiceProvider) As DataConsultaCobrosEmitidosResult
        ' Stores the unfiltered header view on the shared data object, so the header task and any
        ' later step read the same table.
        data.dtConsulta = New DataEngine().Filter(VTOS_EMITIDOS_VIEWS.CabeceraConsultaSII, New Filter, Nothing, Nothing, False, False)

        Dim ConsultaCobros As New CobrosEmitidos.ConsultaCobrosType

        ' 1) CABECERA
        ConsultaCobros.Cabecera = ProcessServer.ExecuteTask(Of DataTable, CabeceraConsultaSii)(AddressOf GetCabeceraConsultaCobrosEmitidos, data.dtConsulta, services)

        ' 2) Filtro
        ConsultaCobros.FiltroConsultaCobros = ProcessServer.ExecuteTask(Of DataConsultaSIIVencimientos, CobrosEmitidos.LRFiltroCobrosType)(AddressOf GetFiltroConsultaCobros, data, services)

        Dim Resultado As New DataConsultaCobrosEmitidosResult(ConsultaCobros)
        ' Attaches the process log from the service provider. UrlServicio is not set here and
        ' stays empty until a later step fills it.
        Resultado.Log = services.GetService(Of LogProcess)()
        Return Resultado

    End Function

    ''' <summary>
    ''' Returns Nothing when SIIGeneral.ValidarDatosCabecera rejects the table, so the caller's
    ''' message then has no header.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraConsultaCobrosEmitidos(ByVal dtCabecera As DataTable, ByVal services As ServiceProvider) As CabeceraConsultaSii

        If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabecera, services) Then
            ' Only the first row is read, so the header view is expected to yield one row.
            Dim Cabecera As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCabecera.Rows(0), services)

            Dim CabeceraConsulta As New CabeceraConsultaSii
            CabeceraConsulta.IDVersionSii = Cabecera.IDVersionSii
            ' Copies the owner into the query-specific owner type, because the generic header's
            ' owner type is a different class.
            Dim Titular As New CobrosEmitidos.PersonaFisicaJuridicaUnicaESType
            Titular.NIF = Cabecera.Titular.NIF
            Titular.NombreRazon = Cabecera.Titular.NombreRazon
            CabeceraConsulta.Titular = Titular
            Return CabeceraConsulta
        Else
            Return Nothing
        End If

    End Function
    <Task()> Public Shared Function GetFiltroConsultaCobros(ByVal data As DataConsultaSIIVencimientos, ByVal services As ServiceProvider) As LRFiltroCobrosType
        Dim FiltroConsulta As New LRFiltroCobrosType

        FiltroConsulta.IDFactura = ProcessServer.ExecuteTask(Of DataConsultaSIIVencimientos, CobrosEmitidos.IDFacturaExpedidaBCType)(AddressOf GetIDFactura, data, services)

        FiltroConsulta.ClavePaginacion = -1
        If FiltroConsulta.ClavePaginacion <> -1 Then FiltroConsulta.ClavePaginacionSpecified = True

        Return FiltroConsulta
    End Function
    ''' <summary>
    ''' Each part of the identifier is filled only when its input is non-empty. The identifier is
    ''' returned only if all three parts end up present.
    ''' </summary>
    <Task()> Public Shared Function GetIDFactura(ByVal data As DataConsultaSIIVencimientos, ByVal services As ServiceProvider) As CobrosEmitidos.IDFacturaExpedidaBCType
        Dim IDFacturaCampor As New CobrosEmitidos.IDFacturaExpedidaBCType
        Dim Continuar As Boolean
        Continuar = Length(data.ContraparteDocumentoID) > 0
        If Continuar Then
            IDFacturaCampor.IDEmisorFactura = New CobrosEmitidos.IDFacturaExpedidaBCTypeIDEmisorFactura()
            IDFacturaCampor.IDEmisorFactura.NIF = data.ContraparteDocumentoID
        End If
        Continuar = Length(data.NumSerieFacturaEmisor) > 0
        If Continuar Then IDFacturaCampor.NumSerieFacturaEmisor = data.NumSerieFacturaEmisor

        Continuar = Length(data.FechaExpedicionFacturaEmisor) > 0
        ' The date is written as text in SII_ETIQ_General.FORMATO_FECHAS, the same form that
        ' GetIDSIIKey later upper-cases into the key.
        If Continuar Then IDFacturaCampor.FechaExpedicionFacturaEmisor = Format(data.FechaExpedicionFacturaEmisor, SII_ETIQ_General.FORMATO_FECHAS)

        ' Example: a NIF and a series number with no date leads to Nothing, so the filter is sent
        ' without an invoice identifier.
        If Length(IDFacturaCampor.IDEmisorFactura) > 0 AndAlso Length(IDFacturaCampor.NumSerieFacturaEmisor) > 0 AndAlso Length(IDFacturaCampor.FechaExpedicionFacturaEmisor) > 0 Then
            Return IDFacturaCampor
        Else
            Return Nothing
        End If
    End Function

End Class

''' <summary>
''' Pairs the submission message with a table of the related Expertis records, so the response step
''' can match results back to them.
''' </summary>
<Serializable()> Public Class DataSuministroCobrosEmitidosResult

    Public VtosEmitidos As CobrosEmitidos.SuministroLRCobrosEmitidas
    ''' <summary>
    ''' The constructor replaces this default table with the one passed in.
    ''' </summary>
    Public VtosExpertis As New Hashtable
    Public UrlServicio As String
    Public Log As LogProcess

    Public Sub New(ByVal VtosEmitidos As CobrosEmitidos.SuministroLRCobrosEmitidas, ByVal VtosExpertis As Hashtable)
        Me.VtosEmitidos = VtosEmitidos
        Me.VtosExpertis = VtosExpertis
    End Sub

End Class

<Serializable()> Public Class DataGetRegistrosCobrosEmitidosResult

    Public VtosSII As CobrosEmitidos.LRCobrosEmitidasType()
    Public VtosExpertis As Hashtable

    Public Sub New(ByVal VtosSII As CobrosEmitidos.LRCobrosEmitidasType(), ByVal VtosExpertis As Hashtable)
        Me.VtosSII = VtosSII
        Me.VtosExpertis = VtosExpertis
    End Sub
End Class

''' <summary>
''' Carries one submission's response, its control-send identifier, the response file name and the
''' table of records sent, into the response-handling step.
''' </summary>
<Serializable()> Public Class DataTratarRespuestaSuministroCobrosEmitidos

    Public IDSIIControlEnvio As Guid
    Public Result As CobrosEmitidos.RespuestaLRCobrosEmitidasType
    Public NombreFicheroRespuesta As String
    Public VtosEnviados As Hashtable

    Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As CobrosEmitidos.RespuestaLRCobrosEmitidasType, ByVal VtosEnviados As Hashtable)
        Me.IDSIIControlEnvio = IDSIIControlEnvio
        Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        Me.Result = Result
        Me.VtosEnviados = VtosEnviados
    End Sub
End Class
