' Builds the query message for received invoices. PrepararMensajeConsultaFacturasRecibidas reads
' the query header view, then uses GetCabeceraConsultaFacturasRecibidas for the holder header and
' GetFiltroConsultaFacturasRecibidas for the filter. The filter is assembled from the period, the
' invoice ID (with its issuer counterparty), date ranges and optional flags. Two further builders
' produce supplier-based filters; both reuse GetProveedorFacturasEmitidas and
' GetRegistroPeriodoImputacion. Every step runs through ProcessServer.ExecuteTask with the same
' ServiceProvider. Codes are looked up in hashtables from SIIGeneral.GetLista by upper-cased key,
' and -1 marks a code that was not found.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class SII_ConsultaFacturasRecibidas

    <Task()> Public Shared Function PrepararMensajeConsultaFacturasRecibidas(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As DataConsultaFacturasRecibidasResult
        ' Both exercise and period are required. If either is empty, no view is read and Nothing
        ' is returned instead of a message.
        If Length(data.Ejercicio) > 0 AndAlso Length(data.Periodo) > 0 Then

            Dim de As New DataEngine
            ' An empty filter reads every row of the query header view into data.dtConsulta. The
            ' header builder uses only the first row.
            data.dtConsulta = de.Filter(FRAS_RECIBIDAS_VIEWS.CabeceraConsultaSII, New Engine.Filter)

            Dim oConsultaFacturas As New Business.SII.FacturasRecibidas.LRConsultaRecibidasType

            oConsultaFacturas.Cabecera = ProcessServer.ExecuteTask(Of DataTable, Business.SII.FacturasRecibidas.CabeceraConsultaSii)(AddressOf GetCabeceraConsultaFacturasRecibidas, data.dtConsulta, services)
            oConsultaFacturas.FiltroConsulta = ProcessServer.ExecuteTask(Of DataConsultaSII, Business.SII.FacturasRecibidas.LRFiltroRecibidasType)(AddressOf GetFiltroConsultaFacturasRecibidas, data, services)

            Dim oResult As New DataConsultaFacturasRecibidasResult(oConsultaFacturas)
            ' The log process is taken from the same ServiceProvider the tasks received, so the
            ' caller can read what was logged while building.
            oResult.Log = services.GetService(Of LogProcess)()

            Return oResult
        Else
            Return Nothing
        End If
    End Function

    <Task()> Public Shared Function GetCabeceraConsultaFacturasRecibidas(ByVal dtCabecera As DataTable, ByVal services As ServiceProvider) As Business.SII.FacturasRecibidas.CabeceraConsultaSii
        ' Validation must pass before Rows(0) is read. On failure the header is Nothing, but
        ' PrepararMensaje still returns a message with a filter and no header.
        If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabecera, services) Then
            Dim oCabeceraSII As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCabecera.Rows(0), services)
            Dim oCabecera As New Business.SII.FacturasRecibidas.CabeceraConsultaSii()
            ' The generic header version is converted into the received-invoices version type; the
            ' holder's NIF and name are copied field by field into a new person object.
            oCabecera.IDVersionSii = CType(oCabeceraSII.IDVersionSii, Business.SII.FacturasRecibidas.VersionSiiType)

            Dim oPersona As New Business.SII.FacturasRecibidas.PersonaFisicaJuridicaUnicaESType()
            oPersona.NIF = oCabeceraSII.Titular.NIF
            oPersona.NombreRazon = oCabeceraSII.Titular.NombreRazon
            oCabecera.Titular = oPersona

            Return oCabecera
        Else
            Return Nothing
        End If
    End Function

    <Task()> Public Shared Function GetFiltroConsultaFacturasRecibidas(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As Business.SII.FacturasRecibidas.LRFiltroRecibidasType
        Dim oFiltro As New Business.SII.FacturasRecibidas.LRFiltroRecibidasType()

        oFiltro.PeriodoLiquidacion = ProcessServer.ExecuteTask(Of DataConsultaSII, Business.SII.FacturasRecibidas.RegistroSiiPeriodoLiquidacion)(AddressOf GetRegistroPeriodoImpositivo, data, services)
        oFiltro.IDFactura = ProcessServer.ExecuteTask(Of DataConsultaSII, Business.SII.FacturasRecibidas.IDFacturaConsulta1Type)(AddressOf GetIDFactura, data, services)

        ' A date range object is created only when at least one bound is set. Each bound is then
        ' filled only if it is not Date.MinValue. For example, a Desde of 1 March with no Hasta
        ' gives a range holding only Desde, formatted with FORMATO_FECHAS.
        If Nz(data.FechaPresentacionDesde, Date.MinValue) <> Date.MinValue OrElse Nz(data.FechaPresentacionHasta, Date.MinValue) <> Date.MinValue Then
            oFiltro.FechaPresentacion = New Business.SII.FacturasRecibidas.RangoFechaPresentacionType()
            If data.FechaPresentacionDesde <> Date.MinValue Then oFiltro.FechaPresentacion.Desde = Format(data.FechaPresentacionDesde, SII_ETIQ_General.FORMATO_FECHAS)
            If data.FechaPresentacionHasta <> Date.MinValue Then oFiltro.FechaPresentacion.Hasta = Format(data.FechaPresentacionHasta, SII_ETIQ_General.FORMATO_FECHAS)
        End If

        If Nz(data.FechaCuadreDesde, Date.MinValue) <> Date.MinValue OrElse Nz(data.FechaCuadreHasta, Date.MinValue) <> Date.MinValue Then
            ' The reconciliation-date range reuses the presentation-date range type. It follows
            ' the same rule: each bound is written only when it is set.
            oFiltro.FechaCuadre = New Business.SII.FacturasRecibidas.RangoFechaPresentacionType()
            If data.FechaCuadreDesde <> Date.MinValue Then oFiltro.FechaCuadre.Desde = Format(data.FechaCuadreDesde, SII_ETIQ_General.FORMATO_FECHAS)
            If data.FechaCuadreHasta <> Date.MinValue Then oFiltro.FechaCuadre.Hasta = Format(data.FechaCuadreHasta, SII_ETIQ_General.FORMATO_FECHAS)
        End If

        ' The Specified flag is copied first. FacturaModificada is set only when that flag is
        ' true, so an unrequested flag stays at its default.
        oFiltro.FacturaModificadaSpecified = data.FacturaModificadaSpecified
        If oFiltro.FacturaModificadaSpecified Then
            If data.FacturaModificada Then
                oFiltro.FacturaModificada = Business.SII.FacturasRecibidas.FacturaModificadaType.S
            Else
                oFiltro.FacturaModificada = Business.SII.FacturasRecibidas.FacturaModificadaType.N
            End If
        End If

        oFiltro.EstadoCuadreSpecified = data.EstadoCuadreSpecified
        If oFiltro.EstadoCuadreSpecified Then
            ' The reconciliation status is resolved through the EstadoCuadreFactura list. The key
            ' is upper-cased, and a missing key becomes -1 through Nz.
            Dim hs As Hashtable = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, Hashtable)(AddressOf SIIGeneral.GetLista, enumSIIListaCodigos.EstadoCuadreFactura, services)
            Dim value As Integer = -1
            value = Nz(hs(UCase(data.EstadoCuadre)), -1)
            If value <> -1 Then
                oFiltro.EstadoCuadre = CType(value, Business.SII.FacturasRecibidas.EstadoCuadreType)
            Else
                ' If the code is not a list key, the raw EstadoCuadre value is converted directly.
                ' For example, an input of "2" would become enum value 2 under Option Strict Off.
                oFiltro.EstadoCuadre = CType(data.EstadoCuadre, Business.SII.FacturasRecibidas.EstadoCuadreType)
            End If
        End If

        ' The paging key is set only when supplied, so a first query has no key. It is cast to the
        ' paging-key type as given.
        If data.ClavePaginacion IsNot Nothing Then oFiltro.ClavePaginacion = CType(data.ClavePaginacion, Business.SII.FacturasRecibidas.IDFacturaRecibidaNombreBCType)
        Return oFiltro
    End Function

    <Task()> Public Shared Function GetRegistroPeriodoImpositivo(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As Business.SII.FacturasRecibidas.RegistroSiiPeriodoLiquidacion
        Dim oRegistro As New Business.SII.FacturasRecibidas.RegistroSiiPeriodoLiquidacion()
        ' The exercise is copied unchanged. Only the period goes through the code list.
        oRegistro.Ejercicio = data.Ejercicio

        Dim hs As Hashtable = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, Hashtable)(AddressOf SIIGeneral.GetLista, enumSIIListaCodigos.Periodo, services)
        Dim value As Integer = -1
        ' The period is looked up upper-cased in the Periodo list. If it is unknown (-1), Periodo
        ' is left unassigned and keeps the type's default.
        value = Nz(hs(UCase(data.Periodo)), -1)
        If value <> -1 Then
            oRegistro.Periodo = CType(value, Business.SII.FacturasRecibidas.TipoPeriodoType)
        End If

        Return oRegistro
    End Function

    <Task()> Public Shared Function GetIDFactura(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As Business.SII.FacturasRecibidas.IDFacturaConsulta1Type
        ' The invoice ID is built only when a series number or an issue date is present. Otherwise
        ' Nothing is returned, and the counterparty is never looked up even if it was given.
        If Length(data.NumSerieFacturaEmisor) > 0 OrElse Nz(data.FechaExpedicionFacturaEmisor, Date.MinValue) <> Date.MinValue Then
            Dim oFactura As New Business.SII.FacturasRecibidas.IDFacturaConsulta1Type()
            If Length(data.NumSerieFacturaEmisor) > 0 Then oFactura.NumSerieFacturaEmisor = data.NumSerieFacturaEmisor
            ' The issuer is resolved through GetContraparte, which returns Nothing when no
            ' counterparty field is filled, so the ID can carry no issuer.
            oFactura.IDEmisorFactura = ProcessServer.ExecuteTask(Of DataConsultaSII, Business.SII.FacturasRecibidas.IDFacturaConsulta1TypeIDEmisorFactura)(AddressOf GetContraparte, data, services)
            If Nz(data.FechaExpedicionFacturaEmisor, Date.MinValue) <> Date.MinValue Then oFactura.FechaExpedicionFacturaEmisor = Format(data.FechaExpedicionFacturaEmisor, SII_ETIQ_General.FORMATO_FECHAS)
            Return oFactura
        Else
            Return Nothing
        End If
    End Function

    <Task()> Public Shared Function GetContraparte(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As Business.SII.FacturasRecibidas.IDFacturaConsulta1TypeIDEmisorFactura
        ' The counterparty is built when any one of its four fields is filled. The name is copied
        ' as is, even if it is empty.
        If Length(data.ContraparteNombreRazon) > 0 OrElse Length(data.ContraparteCodigoISO) > 0 OrElse Length(data.ContraparteTipoID) > 0 OrElse Length(data.ContraparteDocumentoID) > 0 Then
            Dim oContraparte As New Business.SII.FacturasRecibidas.IDFacturaConsulta1TypeIDEmisorFactura()
            oContraparte.NombreRazon = data.ContraparteNombreRazon

            ' A data row is prepared from the query data and resolved into an ID value. That value
            ' can be an IDOtroType or some other value.
            Dim dr As DataRow = ProcessServer.ExecuteTask(Of DataConsultaSII, DataRow)(AddressOf SIIAuxTypes.PrepararDatosContraparteID, data, services)
            Dim valueID As Object = ProcessServer.ExecuteTask(Of DataRow, Object)(AddressOf SIIAuxTypes.GetContraparteID, dr, services)
            If valueID IsNot Nothing Then
                If TypeOf valueID Is SIIAuxTypes.IDOtroType Then
                    ' An IDOtroType must be converted into the received-invoices IDOtroType before
                    ' it goes into Item. Any other non-null value is stored in Item unchanged, and
                    ' a null ID leaves Item unset.
                    oContraparte.Item = ProcessServer.ExecuteTask(Of SIIAuxTypes.IDOtroType, Business.SII.FacturasRecibidas.IDOtroType)(AddressOf SII_FacturasRecibidasGeneral.ConvertirOtroID, CType(valueID, SIIAuxTypes.IDOtroType), services)
                Else
                    oContraparte.Item = valueID
                End If
            End If
            Return oContraparte
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' This works like GetRegistroPeriodoImpositivo but fills the imputation fields,
    ''' EjercicioImputacion and PeriodoImputacion. It uses the same Periodo list and the same rule
    ''' of leaving the period unset when the code is unknown.
    ''' </summary>
    <Task()> Public Shared Function GetRegistroPeriodoImputacion(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As Business.SII.FacturasRecibidas.RegistroSiiImputacionPeriodoImputacion
        Dim oRegistro As New Business.SII.FacturasRecibidas.RegistroSiiImputacionPeriodoImputacion()
        oRegistro.EjercicioImputacion = data.Ejercicio

        Dim hs As Hashtable = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, Hashtable)(AddressOf SIIGeneral.GetLista, enumSIIListaCodigos.Periodo, services)
        Dim value As Integer = -1
        value = Nz(hs(UCase(data.Periodo)), -1)
        If value <> -1 Then
            oRegistro.PeriodoImputacion = CType(value, Business.SII.FacturasRecibidas.TipoPeriodoType)
        End If

        Return oRegistro
    End Function

    ''' <summary>
    ''' The supplier is taken from the NIF and name given for the query. Neither is looked up or
    ''' checked here.
    ''' </summary>
    <Task()> Public Shared Function GetProveedorFacturasEmitidas(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As Business.SII.FacturasRecibidas.PersonaFisicaJuridicaUnicaESType
        Dim oPersona As New Business.SII.FacturasRecibidas.PersonaFisicaJuridicaUnicaESType()
        oPersona.NIF = data.NIFConsulta
        oPersona.NombreRazon = data.NombreRazonConsulta
        Return oPersona
    End Function

    ''' <summary>
    ''' Builds the supplier-grouped filter from the supplier, the imputation period and an optional
    ''' reconciliation status. No dates or invoice number are included.
    ''' </summary>
    <Task()> Public Shared Function GetFiltroConsultaFactInformadasAgrupadasProveedor(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As Business.SII.FacturasRecibidas.LRFiltroFactInformadasAgrupadasProveedorType
        Dim oFiltro As New Business.SII.FacturasRecibidas.LRFiltroFactInformadasAgrupadasProveedorType()
        oFiltro.Proveedor = ProcessServer.ExecuteTask(Of DataConsultaSII, Business.SII.FacturasRecibidas.PersonaFisicaJuridicaUnicaESType)(AddressOf GetProveedorFacturasEmitidas, data, services)
        oFiltro.PeriodoImputacion = ProcessServer.ExecuteTask(Of DataConsultaSII, Business.SII.FacturasRecibidas.RegistroSiiImputacionPeriodoImputacion)(AddressOf GetRegistroPeriodoImputacion, data, services)

        oFiltro.EstadoCuadreSpecified = data.EstadoCuadreSpecified
        If oFiltro.EstadoCuadreSpecified Then
            Dim hs As Hashtable = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, Hashtable)(AddressOf SIIGeneral.GetLista, enumSIIListaCodigos.EstadoCuadreFactura, services)
            Dim value As Integer = -1
            value = Nz(hs(UCase(data.EstadoCuadre)), -1)
            If value <> -1 Then
                ' The status codes come from the same EstadoCuadreFactura list, but they are cast
                ' to the imputation status type rather than EstadoCuadreType. The raw value is the
                ' fallback when the code is not found.
                oFiltro.EstadoCuadre = CType(value, Business.SII.FacturasRecibidas.EstadoCuadreImputacionType)
            Else
                oFiltro.EstadoCuadre = CType(data.EstadoCuadre, Business.SII.FacturasRecibidas.EstadoCuadreImputacionType)
            End If
        End If

        Return oFiltro
    End Function

    ''' <summary>
    ''' Builds the per-supplier filter. It extends the grouped filter with issue and operation date
    ''' ranges and the invoice series number.
    ''' </summary>
    <Task()> Public Shared Function GetFiltroConsultaFactInformadasProveedor(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As Business.SII.FacturasRecibidas.LRFiltroFactInformadasProveedorType
        Dim oFiltro As New Business.SII.FacturasRecibidas.LRFiltroFactInformadasProveedorType()
        oFiltro.Proveedor = ProcessServer.ExecuteTask(Of DataConsultaSII, Business.SII.FacturasRecibidas.PersonaFisicaJuridicaUnicaESType)(AddressOf GetProveedorFacturasEmitidas, data, services)
        oFiltro.PeriodoImputacion = ProcessServer.ExecuteTask(Of DataConsultaSII, Business.SII.FacturasRecibidas.RegistroSiiImputacionPeriodoImputacion)(AddressOf GetRegistroPeriodoImputacion, data, services)

        If Nz(data.FechaExpedicionDesde, Date.MinValue) <> Date.MinValue OrElse Nz(data.FechaExpedicionHasta, Date.MinValue) <> Date.MinValue Then
            oFiltro.FechaExpedicion = New Business.SII.FacturasRecibidas.RangoFechaType()
            ' Each bound follows the same rule as the other ranges: an unset date (Date.MinValue)
            ' is left out, and a set date is formatted with FORMATO_FECHAS.
            If data.FechaExpedicionDesde <> Date.MinValue Then oFiltro.FechaExpedicion.Desde = Format(data.FechaExpedicionDesde, SII_ETIQ_General.FORMATO_FECHAS)
            If data.FechaExpedicionHasta <> Date.MinValue Then oFiltro.FechaExpedicion.Hasta = Format(data.FechaExpedicionHasta, SII_ETIQ_General.FORMATO_FECHAS)
        End If

        If Nz(data.FechaOperacionDesde, Date.MinValue) <> Date.MinValue OrElse Nz(data.FechaOperacionHasta, Date.MinValue) <> Date.MinValue Then
            oFiltro.FechaOperacion = New Business.SII.FacturasRecibidas.RangoFechaType()
            If data.FechaOperacionDesde <> Date.MinValue Then oFiltro.FechaOperacion.Desde = Format(data.FechaOperacionDesde, SII_ETIQ_General.FORMATO_FECHAS)
            If data.FechaOperacionHasta <> Date.MinValue Then oFiltro.FechaOperacion.Hasta = Format(data.FechaOperacionHasta, SII_ETIQ_General.FORMATO_FECHAS)
        End If

        ' The series number is assigned directly, without the length check used in GetIDFactura,
        ' so an empty value is passed through.
        oFiltro.NumSerieFacturaEmisor = data.NumSerieFacturaEmisor
        oFiltro.EstadoCuadreSpecified = data.EstadoCuadreSpecified
        If oFiltro.EstadoCuadreSpecified Then
            Dim hs As Hashtable = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, Hashtable)(AddressOf SIIGeneral.GetLista, enumSIIListaCodigos.EstadoCuadreFactura, services)
            Dim value As Integer = -1
            value = Nz(hs(UCase(data.EstadoCuadre)), -1)
            If value <> -1 Then
                ' The status is resolved as in the grouped filter: a list lookup with the raw
                ' value as fallback, cast to the imputation status type.
                oFiltro.EstadoCuadre = CType(value, Business.SII.FacturasRecibidas.EstadoCuadreImputacionType)
            Else
                oFiltro.EstadoCuadre = CType(data.EstadoCuadre, Business.SII.FacturasRecibidas.EstadoCuadreImputacionType)
            End If
        End If

        Return oFiltro
    End Function

End Class
