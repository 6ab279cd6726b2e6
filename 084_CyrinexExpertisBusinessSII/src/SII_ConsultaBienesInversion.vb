' Builds the investment-goods query message from a DataConsultaSII.
' PrepararMensajeConsultaFacturasInversion requires both Ejercicio and Periodo, loads the header
' view and asks two helpers for the header and the filter. The filter builder in turn calls the
' period, invoice-ID and counterpart builders. Each optional element is left Nothing when its
' inputs are empty, so the serializer omits it.
Option Compare Text
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII.BienesInversion
Imports Cyrinex.Expertis.Business.SII.SIIAuxTypes
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
''' <summary>
''' Carries the built query and the process log to the caller; UrlServicio is not filled in by this
''' code.
''' </summary>
<Serializable()> _
Public Class DataConsultaBienesInversionResult
    Public FrasInversion As LRConsultaBienesInversionType
    Public UrlServicio As String
    Public Log As LogProcess
    Public Sub New(ByVal FrasInversion As LRConsultaBienesInversionType)
        Me.FrasInversion = FrasInversion
    End Sub
End Class
Public Class SII_ConsultaBienesInversion
    ''' <summary>
    ''' Returns Nothing when either year or period is empty. Otherwise it overwrites
    ''' data.dtConsulta, so the caller's object keeps the header table afterwards.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeConsultaFacturasInversion(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As DataConsultaBienesInversionResult
        If Length(data.Ejercicio) > 0 AndAlso _
            Length(data.Periodo) > 0 Then
            ' An empty Filter reads the view without conditions, but only its first row is used
            ' for the header.
            data.dtConsulta = New DataEngine().Filter(BIENES_INVERSION_VIEWS.CabeceraConsultaSII, New Filter)
            'Añadimos la cabecera del fichero
            Dim BIConsulta As New LRConsultaBienesInversionType
            BIConsulta.Cabecera = ProcessServer.ExecuteTask(Of DataTable, CabeceraConsultaSii)(AddressOf GetCabeceraConsultaFacturasInversion, data.dtConsulta, services)
            BIConsulta.FiltroConsulta = ProcessServer.ExecuteTask(Of DataConsultaSII, LRFiltroBienInversionType)(AddressOf GetFiltroConsultaFacturasInversion, data, services)
            Return New DataConsultaBienesInversionResult(BIConsulta) With {.Log = services.GetService(Of LogProcess)}
        Else
            '¿filtros opcionales?
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' If validation fails the function reaches End Function without a Return, so VB returns
    ''' Nothing and the query has no header.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraConsultaFacturasInversion(ByVal dtCabecera As DataTable, ByVal services As ServiceProvider) As CabeceraConsultaSii
        If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabecera, services) Then
            Dim cabecera As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCabecera.Rows(0), services)
            Dim result As New CabeceraConsultaSii
            result.IDVersionSii = cabecera.IDVersionSii
            Dim Titular As New PersonaFisicaJuridicaUnicaESType
            Titular.NIF = cabecera.Titular.NIF
            Titular.NombreRazon = cabecera.Titular.NombreRazon
            result.Titular = Titular
            Return result
        End If
    End Function
    <Task()> Public Shared Function GetFiltroConsultaFacturasInversion(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As LRFiltroBienInversionType
        Dim FCI As New LRFiltroBienInversionType

        FCI.PeriodoLiquidacion = ProcessServer.ExecuteTask(Of DataConsultaSII, RegistroSiiPeriodoLiquidacion)(AddressOf GetRegistroPeriodoImpositivo, data, services)
        FCI.IDFactura = ProcessServer.ExecuteTask(Of DataConsultaSII, IDFacturaConsulta1Type)(AddressOf GetIDFactura, data, services)
        If Length(data.IDIdentificacionElemento) > 0 Then
            FCI.IdentificacionBien = data.IDIdentificacionElemento
        End If
        ' The empty Then branch covers both dates being null or Date.MinValue, leaving
        ' FechaPresentacion Nothing. Otherwise the range is created, and each bound is set only
        ' when it differs from Nothing, which for a Date is Date.MinValue. For example, Desde
        ' given and Hasta empty yields a range with only Desde.
        If Not Nz(data.FechaPresentacionDesde, Date.MinValue) <> Date.MinValue AndAlso _
                Not Nz(data.FechaPresentacionHasta, Date.MinValue) <> Date.MinValue Then
        Else
            FCI.FechaPresentacion = New RangoFechaPresentacionType
            If data.FechaPresentacionDesde <> Nothing Then
                FCI.FechaPresentacion.Desde = Format(data.FechaPresentacionDesde, SII_ETIQ_General.FORMATO_FECHAS)
            End If
            If data.FechaPresentacionHasta <> Nothing Then
                FCI.FechaPresentacion.Hasta = Format(data.FechaPresentacionHasta, SII_ETIQ_General.FORMATO_FECHAS)
            End If
        End If
        ' With Specified false the serializer skips FacturaModificada, so the Boolean below
        ' matters only when it is true.
        FCI.FacturaModificadaSpecified = data.FacturaModificadaSpecified
        If FCI.FacturaModificadaSpecified Then
            ' The Boolean maps to the schema enum: True becomes S, False becomes N.
            If data.FacturaModificada Then
                FCI.FacturaModificada = FacturaModificadaType.S
            Else
                FCI.FacturaModificada = FacturaModificadaType.N
            End If
        End If
        ' The paging key is copied only when present, so a first query sends none.
        If Not data.ClavePaginacion Is Nothing Then
            FCI.ClavePaginacion = data.ClavePaginacion
        End If
        Return FCI
    End Function
    ''' <summary>
    ''' Year is always copied; the period text is translated to a code through the period code list.
    ''' </summary>
    <Task()> Public Shared Function GetRegistroPeriodoImpositivo(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As RegistroSiiPeriodoLiquidacion
        Dim result As New RegistroSiiPeriodoLiquidacion
        result.Ejercicio = data.Ejercicio
        Dim htPeriodos As Hashtable
        Dim codigoperiodo As Integer
        htPeriodos = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, Hashtable)(AddressOf SIIGeneral.GetLista, _
        enumSIIListaCodigos.Periodo, services)
        codigoperiodo = -1
        ' The text is upper-cased before lookup because Hashtable keys compare by exact value
        ' whatever Option Compare says. A missing key returns Nothing, Nz turns that into -1, and
        ' Periodo stays unset.
        codigoperiodo = Nz(htPeriodos(UCase(data.Periodo)), -1)
        If codigoperiodo <> -1 Then
            result.Periodo = codigoperiodo
        End If
        Return result
    End Function

    ''' <summary>
    ''' Returns Nothing only when the series number is empty and the issue date is missing. For
    ''' example, an empty series with a date still yields an ID that carries the date and the
    ''' issuer.
    ''' </summary>
    <Task()> Public Shared Function GetIDFactura(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As IDFacturaConsulta1Type
        If Not (Length(data.NumSerieFacturaEmisor) <= 0 AndAlso Nz(data.FechaExpedicionFacturaEmisor, Date.MinValue) = Date.MinValue) Then
            Dim IDF As New IDFacturaConsulta1Type
            If Length(data.NumSerieFacturaEmisor) > 0 Then
                IDF.NumSerieFacturaEmisor = data.NumSerieFacturaEmisor
            End If
            ' The issuer may be Nothing when no counterpart identification was entered.
            IDF.IDEmisorFactura = ProcessServer.ExecuteTask(Of DataConsultaSII, IDFacturaConsulta1TypeIDEmisorFactura)(AddressOf GetContraparte, data, services)
            'Se permite consultar por periodo de facturación sin especificar fecha de expedición
            If Nz(data.FechaExpedicionFacturaEmisor, Date.MinValue) <> Date.MinValue Then
                IDF.FechaExpedicionFacturaEmisor = Format(data.FechaExpedicionFacturaEmisor, SII_ETIQ_General.FORMATO_FECHAS)
            End If
            Return IDF
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' At least one of ISO code, ID type or document ID must be filled; a name alone returns
    ''' Nothing.
    ''' </summary>
    <Task()> Public Shared Function GetContraparte(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As IDFacturaConsulta1TypeIDEmisorFactura
        If Not (Length(data.ContraparteCodigoISO) > 0 OrElse Length(data.ContraparteTipoID) > 0 OrElse Length(data.ContraparteDocumentoID) > 0) Then
            Return Nothing
        Else

            Dim result As New IDFacturaConsulta1TypeIDEmisorFactura
            result.NombreRazon = data.ContraparteNombreRazon
            Dim drContraparteID As DataRow = ProcessServer.ExecuteTask(Of DataConsultaSII, System.Data.DataRow)(AddressOf SIIAuxTypes.PrepararDatosContraparteID, data, services)
            Dim ContraparteID As Object = ProcessServer.ExecuteTask(Of DataRow, Object)(AddressOf SIIAuxTypes.GetContraparteID, drContraparteID, services)

            ' An SIIAuxTypes.IDOtroType is a different class from the schema's IDOtroType, so it
            ' is converted. Any other identifier is assigned as returned, and a Nothing result
            ' leaves Item empty.
            If Not ContraparteID Is Nothing Then
                If TypeOf ContraparteID Is SIIAuxTypes.IDOtroType Then
                    result.Item = ProcessServer.ExecuteTask(Of SIIAuxTypes.IDOtroType, BienesInversion.IDOtroType)(AddressOf SII_BienesInversionGeneral.ConvertirOtroID, ContraparteID, services)
                Else
                    result.Item = ContraparteID
                End If
            End If
            Return result
        End If
    End Function

End Class
