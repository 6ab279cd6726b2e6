' Builds the request objects for three SII queries about issued invoices: the issued-invoice
' register, the invoices reported by the client, and the same reported invoices grouped. Each
' Preparar entry point checks that Ejercicio and Periodo are non-empty. It then loads the header
' view into data.dtConsulta, builds the Cabecera from that table's first row, builds a filter from
' the DataConsultaSII fields, and wraps both with the LogProcess taken from services. Every step
' runs through ProcessServer.ExecuteTask. Several sub-builders return Nothing when their inputs
' are empty, which leaves that optional filter part unset.
Option Compare Text

Imports System.Xml.Serialization
Imports System.Xml.Schema

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.DAL.SqlClient
Imports Cyrinex.Expertis.Engine.Util

Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas

''' <summary>
''' Every member is Shared and keeps no fields, so the only state passed between steps is the
''' DataConsultaSII instance, including the dtConsulta table written onto it.
''' </summary>
Public Class SII_ConsultaFacturasEmitidas

#Region "Procesos compuestos"
    ''' <summary>
    ''' preparar consulta facturas emitidas
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Function PrepararMensajeConsultaFacturasEmitidas(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As DataConsultaFacturasEmitidasResult

        '/////////////////////// COMPROBAR SI TENEMOS DATOS 
        Dim datosCorrectos As Integer = 0
        ' Both values are needed because GetRegistroPeriodoImpositivo fills Ejercicio and Periodo
        ' from them. If either is empty, for example Ejercicio filled but Periodo "", no Return is
        ' reached and the function returns Nothing, so callers must expect a Nothing result.
        If (Length(data.Ejercicio) > 0 AndAlso _
            Length(data.Periodo) > 0) Then
            datosCorrectos = 1
        End If
        If (datosCorrectos <> 0) Then
            ' An empty Engine.Filter loads the whole header view, and the table is stored back on
            ' data, so the caller's object is changed. Only row 0 of this table is read later,
            ' when the header is built.
            data.dtConsulta = New DataEngine().Filter(FRAS_EMITIDAS_VIEWS.CabeceraConsultaSII, New Engine.Filter)

            Dim dtCabecera As DataTable = data.dtConsulta

            Dim lrFacturasEmitidas As New LRConsultaEmitidasType
            ' The header and the filter are built independently. If header validation fails,
            ' Cabecera is left as Nothing while FiltroConsulta is still filled.
            lrFacturasEmitidas.Cabecera = ProcessServer.ExecuteTask(Of DataTable, CabeceraConsultaSii)(AddressOf GetCabeceraConsultaFacturasEmitidas, dtCabecera, services)
            lrFacturasEmitidas.FiltroConsulta = ProcessServer.ExecuteTask(Of DataConsultaSII, LRFiltroEmitidasType)(AddressOf GetFiltroConsultaFacturasEmitidas, data, services)

            Dim oRes As New DataConsultaFacturasEmitidasResult(lrFacturasEmitidas)
            ' The result carries the LogProcess registered in services, so messages logged by the
            ' sub-tasks stay reachable from the returned object.
            oRes.Log = services.GetService(Of LogProcess)()
            Return oRes
        End If
    End Function

    <Task()> Public Shared Function GetCabeceraConsultaFacturasEmitidas(ByVal dtCabecera As DataTable, ByVal services As ServiceProvider) As CabeceraConsultaSii

        ' Rows(0) is read only after ValidarDatosCabecera returns True. When it returns False, the
        ' function falls through and returns Nothing.
        Dim cabeceraCorrecta As Boolean = ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabecera, services)

        If (cabeceraCorrecta) Then
            Dim cab As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCabecera.Rows(0), services)
            ' Only IDVersionSii and the titular's NIF and NombreRazon are copied from the shared
            ' CabeceraSii into this query-specific header type. Any other data on the shared
            ' header is not sent.
            Dim objCab As New CabeceraConsultaSii
            objCab.IDVersionSii = cab.IDVersionSii
            Dim objTit As New PersonaFisicaJuridicaUnicaESType
            objTit.NIF = cab.Titular.NIF
            objTit.NombreRazon = cab.Titular.NombreRazon
            objCab.Titular = objTit
            Return objCab
        End If
    End Function

    ''' <summary>
    ''' The client is always built, even when NIFConsulta and NombreRazonConsulta are empty, so both
    ''' client filters always contain a Cliente object.
    ''' </summary>
    <Task()> Public Shared Function GetClienteFacturasEmitidas(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As PersonaFisicaJuridicaUnicaESType
        Dim Cliente As New PersonaFisicaJuridicaUnicaESType
        Cliente.NIF = data.NIFConsulta
        Cliente.NombreRazon = data.NombreRazonConsulta

        Return Cliente

    End Function
    ''' <summary>
    ''' Assembles the register filter. The period, counterpart and invoice-id parts come from
    ''' sub-tasks, which may leave Contraparte or IDFactura as Nothing. Date ranges, the modified
    ''' flag, the reconciliation state and the paging key are then added only when the input
    ''' provides them.
    ''' </summary>
    <Task()> Public Shared Function GetFiltroConsultaFacturasEmitidas(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As LRFiltroEmitidasType
        '/////////// FILTRO CONSULTA FACTURAS EMITIDAS
        Dim lrFiltroEmitidas As New LRFiltroEmitidasType
        '/////////// RANGO DE BUSQUEDA
        lrFiltroEmitidas.PeriodoLiquidacion = ProcessServer.ExecuteTask(Of DataConsultaSII, RegistroSiiPeriodoLiquidacion)(AddressOf GetRegistroPeriodoImpositivo, data, services)
        '/////////////// CONTRAPARTE DE LA FACTURA
        lrFiltroEmitidas.Contraparte = ProcessServer.ExecuteTask(Of DataConsultaSII, ContraparteConsultaType)(AddressOf GetContraparte, data, services)
        '/////////////// LA FACTURA
        lrFiltroEmitidas.IDFactura = ProcessServer.ExecuteTask(Of DataConsultaSII, IDFacturaConsulta2Type)(AddressOf GetIDFactura, data, services)
        '/////////////// FECHA PRESENTACION
        If (Nz(data.FechaPresentacionDesde, DateTime.MinValue) <> DateTime.MinValue OrElse Nz(data.FechaPresentacionHasta, DateTime.MinValue) <> DateTime.MinValue) Then
            lrFiltroEmitidas.FechaPresentacion = New RangoFechaPresentacionType
            If (data.FechaPresentacionDesde <> DateTime.MinValue) Then
                lrFiltroEmitidas.FechaPresentacion.Desde = Format(data.FechaPresentacionDesde, SII_ETIQ_General.FORMATO_FECHAS)
            End If
            If (data.FechaPresentacionHasta <> DateTime.MinValue) Then
                lrFiltroEmitidas.FechaPresentacion.Hasta = Format(data.FechaPresentacionHasta, SII_ETIQ_General.FORMATO_FECHAS)
            End If
        End If
        '/////////////// FECHA CUADRE
        If (Nz(data.FechaCuadreDesde, DateTime.MinValue) <> DateTime.MinValue OrElse Nz(data.FechaCuadreHasta, DateTime.MinValue) <> DateTime.MinValue) Then
            ' The reconciliation-date range reuses RangoFechaPresentacionType and follows the same
            ' one-sided-bound rule as the presentation dates.
            lrFiltroEmitidas.FechaCuadre = New RangoFechaPresentacionType
            If (data.FechaCuadreDesde <> DateTime.MinValue) Then
                lrFiltroEmitidas.FechaCuadre.Desde = Format(data.FechaCuadreDesde, SII_ETIQ_General.FORMATO_FECHAS)
            End If
            If (data.FechaCuadreHasta <> DateTime.MinValue) Then
                lrFiltroEmitidas.FechaCuadre.Hasta = Format(data.FechaCuadreHasta, SII_ETIQ_General.FORMATO_FECHAS)
            End If
        End If

        ' XmlSerializer writes FacturaModificada only when FacturaModificadaSpecified is True, so
        ' the flag is copied first. The Boolean is then mapped to S for True and N for False.
        lrFiltroEmitidas.FacturaModificadaSpecified = data.FacturaModificadaSpecified
        If (lrFiltroEmitidas.FacturaModificadaSpecified) Then
            If (data.FacturaModificada) Then
                lrFiltroEmitidas.FacturaModificada = FacturaModificadaType.S
            Else
                lrFiltroEmitidas.FacturaModificada = FacturaModificadaType.N
            End If

        End If

        lrFiltroEmitidas.EstadoCuadreSpecified = data.EstadoCuadreSpecified
        If (lrFiltroEmitidas.EstadoCuadreSpecified) Then
            ' Hashtable keys compare case-sensitively whatever Option Compare says, so the input
            ' is uppercased before lookup; input "x" is looked up as "X". A found entry supplies
            ' the enum value. Otherwise Nz yields -1 and data.EstadoCuadre is assigned directly,
            ' relying on implicit conversion.
            Dim ht As Hashtable = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, Hashtable)(AddressOf SIIGeneral.GetLista, enumSIIListaCodigos.EstadoCuadreFactura, services)
            Dim indiceEstadoCuadre As Integer = -1
            indiceEstadoCuadre = Nz(ht(UCase(data.EstadoCuadre)), -1)
            If (indiceEstadoCuadre <> -1) Then
                lrFiltroEmitidas.EstadoCuadre = indiceEstadoCuadre
            Else
                lrFiltroEmitidas.EstadoCuadre = data.EstadoCuadre
            End If
        End If

        ' The paging key is copied only when present, so a first query leaves it unset and a
        ' follow-up query can pass the key back to continue the results.
        If (Not data.ClavePaginacion Is Nothing) Then
            lrFiltroEmitidas.ClavePaginacion = data.ClavePaginacion
        End If

        Return lrFiltroEmitidas
    End Function

    ''' <summary>
    ''' Ejercicio is copied unchanged. Periodo is resolved through the Periodo code list using the
    ''' same uppercased lookup. An unknown period leaves Periodo at its type's default value.
    ''' </summary>
    <Task()> Public Shared Function GetRegistroPeriodoImpositivo(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As RegistroSiiPeriodoLiquidacion

        Dim regPeriodoImp As New RegistroSiiPeriodoLiquidacion
        regPeriodoImp.Ejercicio = data.Ejercicio

        Dim ht As Hashtable = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, Hashtable)(AddressOf SIIGeneral.GetLista, enumSIIListaCodigos.Periodo, services)
        Dim indicePeriodo As Integer = -1
        indicePeriodo = Nz(ht(UCase(data.Periodo)), -1)
        If (indicePeriodo <> -1) Then
            regPeriodoImp.Periodo = indicePeriodo
        End If

        Return regPeriodoImp

    End Function

    ''' <summary>
    ''' The counterpart is sent when any one of the name, ISO code, id type or document id is
    ''' non-empty. Otherwise Nothing is returned and Contraparte stays unset. The name is optional
    ''' even when an id is present.
    ''' </summary>
    <Task()> Public Shared Function GetContraparte(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As ContraparteConsultaType
        Dim contraparteCorrecta As Integer = 0


        If (Length(data.ContraparteNombreRazon) > 0 OrElse _
            Length(data.ContraparteCodigoISO) > 0 OrElse _
            Length(data.ContraparteTipoID) > 0 OrElse _
            Length(data.ContraparteDocumentoID) > 0) Then
            contraparteCorrecta = 1
        End If

        If (contraparteCorrecta <> 0) Then
            Dim contraparte As New ContraparteConsultaType

            If (Length(data.ContraparteNombreRazon) > 0) Then
                contraparte.NombreRazon = data.ContraparteNombreRazon
            End If
            ' The id is resolved in two steps, from the data to a DataRow and then to an id
            ' object. An IDOtroType from SIIAuxTypes is converted to this namespace's IDOtroType
            ' because the two types differ. Any other non-Nothing id object is assigned to Item as
            ' is.
            Dim drID As DataRow = ProcessServer.ExecuteTask(Of DataConsultaSII, DataRow)(AddressOf SIIAuxTypes.PrepararDatosContraparteID, data, services)
            Dim objID As Object = ProcessServer.ExecuteTask(Of DataRow, Object)(AddressOf SIIAuxTypes.GetContraparteID, drID, services)
            If (Not objID Is Nothing) Then
                'comprobar si es otro tipo
                If (TypeOf (objID) Is SIIAuxTypes.IDOtroType) Then
                    contraparte.Item = ProcessServer.ExecuteTask(Of SIIAuxTypes.IDOtroType, IDOtroType)(AddressOf SII_FacturasEmitidasGeneral.ConvertirOtroID, DirectCast(objID, SIIAuxTypes.IDOtroType), services)
                Else
                    contraparte.Item = objID
                End If
            End If

            Return contraparte
        Else

        End If
    End Function

    ''' <summary>
    ''' An invoice id is built when either the series number or the issue date is given, and each is
    ''' filled only if present. If both are missing, the function returns Nothing and IDFactura is
    ''' omitted.
    ''' </summary>
    <Task()> Public Shared Function GetIDFactura(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As IDFacturaConsulta2Type
        Dim idFacturaCorrecto As Integer = 0
        If (Length(data.NumSerieFacturaEmisor) > 0 OrElse _
            Nz(data.FechaExpedicionFacturaEmisor, DateTime.MinValue) <> DateTime.MinValue) Then
            idFacturaCorrecto = 1
        End If
        If (idFacturaCorrecto <> 0) Then
            Dim idFactura As New IDFacturaConsulta2Type
            If (Length(data.NumSerieFacturaEmisor) > 0) Then
                idFactura.NumSerieFacturaEmisor = data.NumSerieFacturaEmisor
            End If
            If (Nz(data.FechaExpedicionFacturaEmisor, DateTime.MinValue) <> DateTime.MinValue) Then
                idFactura.FechaExpedicionFacturaEmisor = Format(data.FechaExpedicionFacturaEmisor, SII_ETIQ_General.FORMATO_FECHAS)
            End If
            Return idFactura
        Else

        End If
    End Function
#End Region

#Region "Facturas informadas por el cliente"
    ''' <summary>
    ''' preparar facturas informadas por el cliente
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Function PrepararMensajeConsultaFactInformadasCliente(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As DataConsultaFacturasEmitidasClienteResult

        '/////////////// COMPROBAR SI TENEMOS DATOS CORRECTOS
        Dim datosCorrectos As Integer = 0
        ' Applies the same Ejercicio/Periodo precondition as the register query. The Else branch
        ' is empty, so missing data returns Nothing.
        If (Length(data.Ejercicio) > 0 AndAlso _
            Length(data.Periodo) > 0) Then
            datosCorrectos = 1
        End If
        If (datosCorrectos <> 0) Then
            ' Loads the same header view as the register query, and overwrites data.dtConsulta in
            ' the same way.
            data.dtConsulta = New DataEngine().Filter(FRAS_EMITIDAS_VIEWS.CabeceraConsultaSII, New Engine.Filter)

            Dim dtCabecera As DataTable = data.dtConsulta

            Dim consultaLRFact As New ConsultaLRFactInformadasClienteType
            consultaLRFact.Cabecera = ProcessServer.ExecuteTask(Of DataTable, CabeceraConsultaSiiCliente)(AddressOf GetCabeceraConsultaFacturasEmitidasCliente, dtCabecera, services)
            consultaLRFact.FiltroConsulta = ProcessServer.ExecuteTask(Of DataConsultaSII, LRFiltroFactInformadasClienteType)(AddressOf GetFiltroConsultaFactInformadasCliente, data, services)

            Dim oRes As New DataConsultaFacturasEmitidasClienteResult(consultaLRFact)
            oRes.Log = services.GetService(Of LogProcess)()
            Return oRes
        Else

        End If
    End Function


    ''' <summary>
    ''' Applies the same validation and copying as GetCabeceraConsultaFacturasEmitidas. The titular
    ''' goes into TitularLRFE because the client-query header names that field differently.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraConsultaFacturasEmitidasCliente(ByVal dtCabecera As DataTable, ByVal services As ServiceProvider) As CabeceraConsultaSiiCliente
        Dim cabeceraCorrecta As Boolean = ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabecera, services)

        If (cabeceraCorrecta) Then
            Dim cab As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCabecera.Rows(0), services)
            Dim objCab As New CabeceraConsultaSiiCliente
            objCab.IDVersionSii = cab.IDVersionSii
            Dim objTit As New PersonaFisicaJuridicaUnicaESType
            objTit.NIF = cab.Titular.NIF
            objTit.NombreRazon = cab.Titular.NombreRazon
            objCab.TitularLRFE = objTit
            Return objCab
        End If
    End Function


    ''' <summary>
    ''' Builds the reported-invoices filter from the client, the imputation period, optional issue
    ''' and operation date ranges (both RangoFechaType), the series number and the reconciliation
    ''' state. The series number is copied unconditionally, even when it is empty.
    ''' </summary>
    <Task()> Public Shared Function GetFiltroConsultaFactInformadasCliente(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As LRFiltroFactInformadasClienteType
        '/////////////// FILTRO CONSULTA FACTURAS INFORMADAS POR EL CLIENTE
        Dim lrFiltroInf As New LRFiltroFactInformadasClienteType
        '/////////////// CLIENTE
        lrFiltroInf.Cliente = ProcessServer.ExecuteTask(Of DataConsultaSII, PersonaFisicaJuridicaUnicaESType)(AddressOf GetClienteFacturasEmitidas, data, services)
        '/////////////// PERIODO
        lrFiltroInf.PeriodoImputacion = ProcessServer.ExecuteTask(Of DataConsultaSII, RegistroSiiImputacionPeriodoImputacion)(AddressOf GetRegistroPeriodoImputacion, data, services)
        '/////////////// FECHAS DE LA EXPEDICION
        If (Nz(data.FechaExpedicionDesde, DateTime.MinValue) <> DateTime.MinValue OrElse Nz(data.FechaExpedicionHasta, DateTime.MinValue) <> DateTime.MinValue) Then
            ' Follows the same bound rules as the presentation dates, so a range with only Desde
            ' or only Hasta is possible.
            lrFiltroInf.FechaExpedicion = New RangoFechaType
            If (data.FechaExpedicionDesde <> DateTime.MinValue) Then
                lrFiltroInf.FechaExpedicion.Desde = Format(data.FechaExpedicionDesde, SII_ETIQ_General.FORMATO_FECHAS)
            End If
            If (data.FechaExpedicionHasta <> DateTime.MinValue) Then
                lrFiltroInf.FechaExpedicion.Hasta = Format(data.FechaExpedicionHasta, SII_ETIQ_General.FORMATO_FECHAS)
            End If
        End If

        '//////////////// FECHAS DE LA OPERACION
        If (Nz(data.FechaOperacionDesde, DateTime.MinValue) <> DateTime.MinValue OrElse Nz(data.FechaOperacionHasta, DateTime.MinValue) <> DateTime.MinValue) Then
            lrFiltroInf.FechaOperacion = New RangoFechaType
            If (data.FechaOperacionDesde <> DateTime.MinValue) Then
                lrFiltroInf.FechaOperacion.Desde = Format(data.FechaOperacionDesde, SII_ETIQ_General.FORMATO_FECHAS)
            End If
            If (data.FechaOperacionHasta <> DateTime.MinValue) Then
                lrFiltroInf.FechaOperacion.Hasta = Format(data.FechaOperacionHasta, SII_ETIQ_General.FORMATO_FECHAS)
            End If
        End If

        '/////////////// NUM SERIE FACTURA EMISOR
        lrFiltroInf.NumSerieFacturaEmisor = data.NumSerieFacturaEmisor


        '/////////////// ESTADO CUADRE
        lrFiltroInf.EstadoCuadreSpecified = data.EstadoCuadreSpecified
        ' Uses the same EstadoCuadreFactura lookup and fallback as in the register filter. The
        ' XmlSerializer Specified flag is copied first so the field is emitted only when
        ' requested.
        If (lrFiltroInf.EstadoCuadreSpecified) Then
            Dim ht As Hashtable = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, Hashtable)(AddressOf SIIGeneral.GetLista, enumSIIListaCodigos.EstadoCuadreFactura, services)
            Dim indiceEstadoCuadre As Integer = -1
            indiceEstadoCuadre = Nz(ht(UCase(data.EstadoCuadre)), -1)
            If (indiceEstadoCuadre <> -1) Then
                lrFiltroInf.EstadoCuadre = indiceEstadoCuadre
            Else
                lrFiltroInf.EstadoCuadre = data.EstadoCuadre
            End If
        End If

        Return lrFiltroInf
    End Function
    ''' <summary>
    ''' Mirrors GetRegistroPeriodoImpositivo but fills the imputation fields. Ejercicio becomes
    ''' EjercicioImputacion, and an unknown Periodo leaves PeriodoImputacion at its default value.
    ''' </summary>
    <Task()> Public Shared Function GetRegistroPeriodoImputacion(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As RegistroSiiImputacionPeriodoImputacion
        Dim regPeriodoImp As New RegistroSiiImputacionPeriodoImputacion
        regPeriodoImp.EjercicioImputacion = data.Ejercicio

        Dim ht As Hashtable = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, Hashtable)(AddressOf SIIGeneral.GetLista, enumSIIListaCodigos.Periodo, services)
        Dim indicePeriodo As Integer = -1
        indicePeriodo = Nz(ht(UCase(data.Periodo)), -1)
        If (indicePeriodo <> -1) Then
            regPeriodoImp.PeriodoImputacion = indicePeriodo
        End If

        Return regPeriodoImp

    End Function
#End Region

#Region "Facturas informadas por el cliente agrupadas"

    ''' <summary>
    ''' preparar facturas informadas por el cliente agrupadas
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Function PrepararMensajeConsultaFactInformadasClienteAgr(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As DataConsultaFacturasEmitidasClienteAgrResult
        ' The grouped query requires the same Ejercicio and Periodo as the other two queries. If
        ' either is missing, it returns Nothing.
        Dim datosCorrectos As Integer = 0
        If (Length(data.Ejercicio) > 0 AndAlso _
            Length(data.Periodo) > 0) Then
            datosCorrectos = 1
        End If
        If (datosCorrectos <> 0) Then
            data.dtConsulta = New DataEngine().Filter(FRAS_EMITIDAS_VIEWS.CabeceraConsultaSII, New Engine.Filter)

            Dim dtCabecera As DataTable = data.dtConsulta

            Dim consultaLRFact As New ConsultaLRFactInformadasAgrupadasClienteType
            ' Reuses the client header builder, since the grouped request takes the same
            ' CabeceraConsultaSiiCliente type.
            consultaLRFact.Cabecera = ProcessServer.ExecuteTask(Of DataTable, CabeceraConsultaSiiCliente)(AddressOf GetCabeceraConsultaFacturasEmitidasCliente, dtCabecera, services)
            consultaLRFact.FiltroConsulta = ProcessServer.ExecuteTask(Of DataConsultaSII, LRFiltroFactInformadasAgrupadasClienteType)(AddressOf GetFiltroConsultaFactInformadasClienteAgr, data, services)

            Dim oRes As New DataConsultaFacturasEmitidasClienteAgrResult(consultaLRFact)
            oRes.Log = services.GetService(Of LogProcess)()
            Return oRes
        End If
    End Function

    ''' <summary>
    ''' The grouped filter carries only the client, the imputation period and the reconciliation
    ''' state. It has no date ranges and no series number.
    ''' </summary>
    <Task()> Public Shared Function GetFiltroConsultaFactInformadasClienteAgr(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As LRFiltroFactInformadasAgrupadasClienteType
        '/////////////// FILTRO CONSULTA FACTURAS INFORMADAS POR EL CLIENTE AGRUPADAS
        Dim lrFiltroInfAgr As New LRFiltroFactInformadasAgrupadasClienteType
        '/////////////// CLIENTE
        lrFiltroInfAgr.Cliente = ProcessServer.ExecuteTask(Of DataConsultaSII, PersonaFisicaJuridicaUnicaESType)(AddressOf GetClienteFacturasEmitidas, data, services)
        '/////////////// PERIODO
        lrFiltroInfAgr.PeriodoImputacion = ProcessServer.ExecuteTask(Of DataConsultaSII, RegistroSiiImputacionPeriodoImputacion)(AddressOf GetRegistroPeriodoImputacion, data, services)
        '/////////////// ESTADO CUADRE
        lrFiltroInfAgr.EstadoCuadreSpecified = data.EstadoCuadreSpecified
        ' Uses the same uppercased EstadoCuadreFactura lookup. When the lookup misses, it falls
        ' back to assigning the raw input.
        If (lrFiltroInfAgr.EstadoCuadreSpecified) Then
            Dim ht As Hashtable = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, Hashtable)(AddressOf SIIGeneral.GetLista, enumSIIListaCodigos.EstadoCuadreFactura, services)
            Dim indiceEstadoCuadre As Integer = -1
            indiceEstadoCuadre = Nz(ht(UCase(data.EstadoCuadre)), -1)
            If (indiceEstadoCuadre <> -1) Then
                lrFiltroInfAgr.EstadoCuadre = indiceEstadoCuadre
            Else
                lrFiltroInfAgr.EstadoCuadre = data.EstadoCuadre
            End If
        End If

        Return lrFiltroInfAgr
    End Function

#End Region

End Class
