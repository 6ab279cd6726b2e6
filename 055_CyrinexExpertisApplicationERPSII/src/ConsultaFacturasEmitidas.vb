' Turns parsed SII query responses for issued invoices into DataTables for display, and records
' each outcome against the stored send-control envelope and its lines. Each TratarRespuesta method
' first splits the shared code-list table into per-list tables kept in a Hashtable. It then stamps
' the received file name on the control record and builds one row per response record. The invoice
' detail of each record goes to the matching PrepararDatos method, which fills the rest of that
' same row through code-to-description lookups. VerificarRegistroConsultaFEmitidas instead writes
' control lines and, when a record is accepted, triggers the sales-invoice update. Option Compare
' Text makes the plain string comparisons in these lookups case-insensitive.
Option Compare Text
Option Strict Off

Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI


''' <summary>
''' Holds no fields of its own, so each method depends only on its arguments and on the stored
''' records it reads or writes.
''' </summary>
Public Class ConsultaFacturasEmitidas

    ''' <summary>
    ''' Input for TratarRespuestaConsultaFEmitidas and VerificarRegistroConsultaFEmitidas: the
    ''' control envelope key, the received file name and the parsed response.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarRespuestaConsultaFEmitidas
        ''' <summary>
        ''' Primary key of the control record whose FicheroRecibido column receives
        ''' NombreFicheroRespuesta.
        ''' </summary>
        Public IDSIIControlEnvio As Guid
        ''' <summary>
        ''' May be Nothing; the file name is still stored, but no result rows or control lines are
        ''' built from it.
        ''' </summary>
        Public Result As RespuestaConsultaLRFacturasEmitidasType
        Public NombreFicheroRespuesta As String

        ''' <summary>
        ''' The constructor does not set it, so it stays 0 unless the caller assigns it.
        ''' VerificarRegistroConsultaFEmitidas uses it as the sales invoice id for both the view
        ''' filter and the IDFacturaVenta of every new line.
        ''' </summary>
        Public ID As Integer

        ''' <summary>
        ''' The parameter order puts the file name before Result, unlike the field order, so
        ''' positional calls must follow this signature.
        ''' </summary>
        Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As RespuestaConsultaLRFacturasEmitidasType)
            Me.IDSIIControlEnvio = IDSIIControlEnvio
            Me.Result = Result
            Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        End Sub
    End Class

    ''' <summary>
    ''' Same envelope key, file name and response for the per-customer query; its Result feeds
    ''' TratarRespuestaConsultaFEmitidasCliente.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarRespuestaConsultaFEmitidasCliente
        Public IDSIIControlEnvio As Guid
        Public Result As RespuestaConsultaLRFactInformadasClienteType
        Public NombreFicheroRespuesta As String

        Public ID As Integer

        Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As RespuestaConsultaLRFactInformadasClienteType)
            Me.IDSIIControlEnvio = IDSIIControlEnvio
            Me.Result = Result
            Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        End Sub
    End Class

    ''' <summary>
    ''' Same envelope key, file name and response layout for the grouped per-customer query.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarRespuestaConsultaFEmitidasClienteAgr
        Public IDSIIControlEnvio As Guid
        Public Result As RespuestaConsultaLRFactInformadasAgrupadasClienteType
        Public NombreFicheroRespuesta As String

        Public ID As Integer

        Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As RespuestaConsultaLRFactInformadasAgrupadasClienteType)
            Me.IDSIIControlEnvio = IDSIIControlEnvio
            Me.Result = Result
            Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        End Sub
    End Class

    ''' <summary>
    ''' Wraps the table returned by both TratarRespuesta methods; the table has its columns even
    ''' when no record was accepted.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarRespuestaConsultaFEmitidasResult
        Public dt As DataTable
    End Class

    ''' <summary>
    ''' Pairs one parsed invoice with the row being built, so PrepararDatosFactura writes into a row
    ''' that the caller still owns and adds to its table afterwards.
    ''' </summary>
    Public Class DataPrepararDatosFactura
        Public FacturaEmitida As FacturaRespuestaExpedidaType
        Public drNew As DataRow

        Public Sub New(ByVal FacturaEmitida As FacturaRespuestaExpedidaType, ByVal drNew As DataRow)
            Me.FacturaEmitida = FacturaEmitida
            Me.drNew = drNew
        End Sub
    End Class

    ''' <summary>
    ''' Same pairing for per-customer records, consumed by PrepararDatosFacturaCliente.
    ''' </summary>
    Public Class DataPrepararDatosFacturaCliente
        Public FacturaEmitida As FacturaRespuestaInformadaClienteType
        Public drNew As DataRow

        Public Sub New(ByVal FacturaEmitida As FacturaRespuestaInformadaClienteType, ByVal drNew As DataRow)
            Me.FacturaEmitida = FacturaEmitida
            Me.drNew = drNew
        End Sub
    End Class

    ''' <summary>
    ''' Builds the empty result table for issued-invoice queries. Column names must match the
    ''' strings written by TratarRespuestaConsultaFEmitidas and PrepararDatosFactura, because a
    ''' DataRow indexer with an unknown name throws. Renaming a column therefore means renaming it
    ''' in all three places.
    ''' </summary>
    Public Function GetDtRespuestaFacturas() As DataTable

        Dim dt As New DataTable

        ' Receives a new Guid per row, so it identifies the display row only and matches no stored
        ' record.
        dt.Columns.Add("ID", GetType(Guid))

        dt.Columns.Add("Ejercicio", GetType(String))
        dt.Columns.Add("Periodo", GetType(String))

        dt.Columns.Add("IDEmisorFactura", GetType(String))
        dt.Columns.Add("NumSerieFacturaEmisor", GetType(String))
        dt.Columns.Add("NumSerieFacturaEmisorResumenFin", GetType(String))
        ' Receives the FormatoDateLocal result, which the Date column converts on assignment.
        dt.Columns.Add("FechaExpedicionFacturaEmisor", GetType(Date))

        dt.Columns.Add("EstadoRegistro", GetType(String))
        dt.Columns.Add("CodigoError", GetType(String))
        dt.Columns.Add("DescripcionError", GetType(String))
        dt.Columns.Add("TimestampUltimaModificacion", GetType(String))
        dt.Columns.Add("NIFPresentador", GetType(String))
        dt.Columns.Add("TimestampPresentacion", GetType(String))
        dt.Columns.Add("CSV", GetType(String))
        dt.Columns.Add("TipoFactura", GetType(String))
        ' BaseImponible and CuotaRepercutida are totals that PrepararDatosFactura sums over the
        ' invoice breakdown, not values copied from a single response field.
        dt.Columns.Add("BaseImponible", GetType(Double))
        dt.Columns.Add("CuotaRepercutida", GetType(Double))
        dt.Columns.Add("ImporteTotal", GetType(Double))
        dt.Columns.Add("TipoRectificativa", GetType(String))
        dt.Columns.Add("BaseRectificada", GetType(Double))
        dt.Columns.Add("CuotaRecargoRectificado", GetType(Double))
        dt.Columns.Add("CuotaRectificada", GetType(Double))
        dt.Columns.Add("BaseImponibleACoste", GetType(Double))
        dt.Columns.Add("ContraparteNombreRazon", GetType(String))
        dt.Columns.Add("ClaveRegimenEspecialOTrascendencia", GetType(String))
        dt.Columns.Add("ClaveRegimenEspecialOTrascendencia1", GetType(String))
        dt.Columns.Add("ClaveRegimenEspecialOTrascendencia2", GetType(String))
        dt.Columns.Add("ContraparteCodigoISO", GetType(String))
        dt.Columns.Add("ContraparteID", GetType(String))
        dt.Columns.Add("ContraparteIDTipo", GetType(String))
        dt.Columns.Add("CausaExencion", GetType(String))
        dt.Columns.Add("BaseImponibleExencion", GetType(Double))
        dt.Columns.Add("NumRegistroAcuerdoFacturacion", GetType(String))
        dt.Columns.Add("EstadoCuadre", GetType(String))
        dt.Columns.Add("TimestampEstadoCuadre", GetType(String))
        ' Set by comparing the presentation timestamp with the last-modification timestamp of the
        ' record.
        dt.Columns.Add("Modificada", GetType(Boolean))
        ' The Descuadre columns stay DBNull unless the response carries the matching counterparty
        ' discrepancy amount.
        dt.Columns.Add("DescuadreSumBaseImponible", GetType(Double))
        dt.Columns.Add("DescuadreSumBaseImponibleISP", GetType(Double))
        dt.Columns.Add("DescuadreSumCuota", GetType(Double))
        dt.Columns.Add("DescuadreSumCuotaRecargoEquivalencia", GetType(Double))
        dt.Columns.Add("DescuadreImporteTotal", GetType(Double))

        Return dt

    End Function

    ''' <summary>
    ''' Result table for per-customer queries. It has no Ejercicio, EstadoRegistro, CSV,
    ''' counterparty id or BaseImponible columns, so TratarRespuestaConsultaFEmitidasCliente and
    ''' PrepararDatosFacturaCliente must not write those names.
    ''' </summary>
    Public Function GetDtRespuestaFacturasCliente() As DataTable

        Dim dt As New DataTable

        dt.Columns.Add("ID", GetType(Guid))
        dt.Columns.Add("NombreRazon", GetType(String))
        dt.Columns.Add("NIF", GetType(String))
        dt.Columns.Add("Periodo", GetType(String))
        dt.Columns.Add("IDEmisorFactura", GetType(String))
        dt.Columns.Add("NumSerieFacturaEmisor", GetType(String))
        dt.Columns.Add("NumSerieFacturaEmisorResumenFin", GetType(String))
        dt.Columns.Add("FechaExpedicionFacturaEmisor", GetType(Date))
        dt.Columns.Add("TipoFactura", GetType(String))
        dt.Columns.Add("ImporteTotal", GetType(Double))
        dt.Columns.Add("TipoRectificativa", GetType(String))
        dt.Columns.Add("BaseRectificada", GetType(Double))
        dt.Columns.Add("CuotaRecargoRectificado", GetType(Double))
        dt.Columns.Add("CuotaRectificada", GetType(Double))
        dt.Columns.Add("BaseImponibleACoste", GetType(Double))
        dt.Columns.Add("ContraparteNombreRazon", GetType(String))
        dt.Columns.Add("ClaveRegimenEspecialOTrascendencia", GetType(String))
        dt.Columns.Add("ClaveRegimenEspecialOTrascendencia1", GetType(String))
        dt.Columns.Add("ClaveRegimenEspecialOTrascendencia2", GetType(String))
        dt.Columns.Add("CausaExencion", GetType(String))
        dt.Columns.Add("BaseImponibleExencion", GetType(Double))
        dt.Columns.Add("NumRegistroAcuerdoFacturacion", GetType(String))
        dt.Columns.Add("EstadoCuadre", GetType(String))
        dt.Columns.Add("TimestampEstadoCuadre", GetType(String))

        Return dt

    End Function

    ''' <summary>
    ''' Returns Nothing, the function default, when ListaCodigos is Nothing or empty, or when
    ''' data.Result is Nothing. Otherwise the result table has one row per response record, or no
    ''' rows if the query was not Correcta.
    ''' </summary>
    Public Function TratarRespuestaConsultaFEmitidas(ByVal data As DataTratarRespuestaConsultaFEmitidas, ByVal ListaCodigos As DataTable) As DataTratarRespuestaConsultaFEmitidasResult
        Dim vejercicio As String
        Dim vPeriodo As String

        ' Each of the six lists must have at least one row in ListaCodigos, because
        ' CopyToDataTable throws on an empty sequence.
        If Not ListaCodigos Is Nothing AndAlso ListaCodigos.Rows.Count <> 0 Then
            ' Keyed by enumSIIListaCodigos. PrepararDatosFactura reads the TipoFactura,
            ' ClaveRegimenEspecialOtraAT, TipoIdentificacion and CausaExencion entries; the period
            ' and cuadre tables are also used directly in this method.
            Dim Listas As New Hashtable

            ' GetIDLista runs through ExpertisApp.ExecuteTask and returns the IDLista value for
            ' the list; rows with a null IDLista are skipped before the comparison. The same six
            ' slices are built in TratarRespuestaConsultaFEmitidasCliente, so adding a list means
            ' changing both methods.
            Dim IDLTipoPeriodo As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.TipoPeriodo)
            Dim dtTipoPeriodo As DataTable = (From c In ListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = IDLTipoPeriodo Select c).CopyToDataTable()
            Listas(enumSIIListaCodigos.TipoPeriodo) = dtTipoPeriodo

            Dim IDLClaveRegEsp As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.ClaveRegimenEspecialOtraAT)
            Dim dtClaveRegEsp As DataTable = (From c In ListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = IDLClaveRegEsp Select c).CopyToDataTable()
            Listas(enumSIIListaCodigos.ClaveRegimenEspecialOtraAT) = dtClaveRegEsp

            Dim IDLTipoFactura As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.TipoFactura)
            Dim dtTipoFactura As DataTable = (From c In ListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = IDLTipoFactura Select c).CopyToDataTable()
            Listas(enumSIIListaCodigos.TipoFactura) = dtTipoFactura

            Dim IDLEstadoCuadre As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.EstadoCuadre)
            Dim dtEstadoCuadre As DataTable = (From c In ListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = IDLEstadoCuadre Select c).CopyToDataTable()
            Listas(enumSIIListaCodigos.EstadoCuadre) = dtEstadoCuadre

            Dim IDLTipoIdentificacion As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.TipoIdentificacion)
            Dim dtTipoIdentificacion As DataTable = (From c In ListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = IDLTipoIdentificacion Select c).CopyToDataTable()
            Listas(enumSIIListaCodigos.TipoIdentificacion) = dtTipoIdentificacion

            Dim IDLCausaExencion As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.CausaExencion)
            Dim dtListaExenciones As DataTable = (From c In ListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = IDLCausaExencion Select c).CopyToDataTable()
            Listas(enumSIIListaCodigos.CausaExencion) = dtListaExenciones

            ' The control row is read through a new SIIControlEnvio and saved through SCE. The
            ' update runs before Result is checked, so the file name is stored even when the
            ' response is empty.
            Dim SCE As New SIIControlEnvio
            Dim dt As DataTable = New SIIControlEnvio().SelOnPrimaryKey(data.IDSIIControlEnvio)

            If dt.Rows.Count > 0 Then
                Dim dr As DataRow = dt.Rows(0)

                dr("FicheroRecibido") = data.NombreFicheroRespuesta

                SCE.Update(dt)
            End If
            ' The fiscal year and period come once from the response header and are copied into
            ' every row.
            If Not data.Result Is Nothing Then
                ' Read before the ResultadoConsulta check, so these header values must be present
                ' whenever Result is not Nothing.
                vejercicio = data.Result.PeriodoLiquidacion.Ejercicio
                vPeriodo = data.Result.PeriodoLiquidacion.Periodo

                Dim dtRespuesta As DataTable = GetDtRespuestaFacturas()
                ' Any other ResultadoConsulta leaves dtRespuesta with its columns and no rows.
                If data.Result.ResultadoConsulta = FacturasEmitidas.ResultadoConsultaType.Correcta Then
                    For Each Respuesta As FacturasEmitidas.RegistroRespuestaConsultaEmitidasType In data.Result.RegistroRespuestaConsultaLRFacturasEmitidas
                        ' NewRow gives a detached row with this table's schema; it joins
                        ' dtRespuesta only when added after all its columns are filled.
                        Dim drNew As DataRow = dtRespuesta.NewRow()
                        drNew("ID") = Guid.NewGuid
                        drNew("Ejercicio") = vejercicio

                        ' Falls back to the raw period when no TipoPeriodo row has a matching
                        ' SIIValorEnum. The first match wins, so duplicate codes in the list
                        ' resolve to the earliest row.
                        Dim vTempPeri As String = vPeriodo
                        If Not dtTipoPeriodo Is Nothing Then
                            Dim Resul As List(Of DataRow)
                            Resul = (From p In dtTipoPeriodo Where Not p.IsNull("SIIValorEnum") AndAlso p("SIIValorEnum") = vPeriodo Select p).ToList
                            If Not Resul Is Nothing AndAlso Resul.Count > 0 Then vTempPeri = Resul(0)("DescCodigo")
                        End If
                        drNew("Periodo") = vTempPeri

                        ' Without IDFactura the key columns stay DBNull. IDEmisorFactura needs its
                        ' own check because the NIF sits one level further down.
                        If Not Respuesta.IDFactura Is Nothing Then
                            If Not Respuesta.IDFactura.IDEmisorFactura Is Nothing Then drNew("IDEmisorFactura") = Respuesta.IDFactura.IDEmisorFactura.NIF
                            drNew("NumSerieFacturaEmisor") = Respuesta.IDFactura.NumSerieFacturaEmisor
                            drNew("NumSerieFacturaEmisorResumenFin") = Respuesta.IDFactura.NumSerieFacturaEmisorResumenFin
                            drNew("FechaExpedicionFacturaEmisor") = General.FormatoDateLocal(Respuesta.IDFactura.FechaExpedicionFacturaEmisor)
                        End If

                        If Not Respuesta.EstadoFactura Is Nothing Then
                            ' Registration state and error text are copied as received, without
                            ' any list translation.
                            drNew("EstadoRegistro") = Respuesta.EstadoFactura.EstadoRegistro
                            drNew("CodigoError") = Respuesta.EstadoFactura.CodigoErrorRegistro
                            drNew("DescripcionError") = Respuesta.EstadoFactura.DescripcionErrorRegistro
                            drNew("TimestampUltimaModificacion") = General.FormatoDateLocal(Respuesta.EstadoFactura.TimestampUltimaModificacion)

                            ' Follows the XmlSerializer Specified convention: when the flag is
                            ' False the enum holds only its default value, so both cuadre columns
                            ' stay DBNull.
                            If Respuesta.EstadoFactura.EstadoCuadreSpecified Then
                                Dim ResultCuadre As List(Of DataRow)
                                ' ResultCuadre stays Nothing when the cuadre list is missing,
                                ' which routes to the enum-name fallback below.
                                If Not dtEstadoCuadre Is Nothing Then
                                    ResultCuadre = (From p In dtEstadoCuadre Where Not p.IsNull("SIIValorEnum") AndAlso p("SIIValorEnum") = Respuesta.EstadoFactura.EstadoCuadre Select p).ToList
                                End If

                                ' A matching list row supplies its DescCodigo; otherwise ToString
                                ' stores the enum member name.
                                If Not ResultCuadre Is Nothing AndAlso ResultCuadre.Count > 0 Then
                                    drNew("EstadoCuadre") = ResultCuadre(0)("DescCodigo")
                                Else
                                    drNew("EstadoCuadre") = Respuesta.EstadoFactura.EstadoCuadre.ToString
                                End If
                                drNew("TimestampEstadoCuadre") = General.FormatoDateLocal(Respuesta.EstadoFactura.TimestampEstadoCuadre)
                            End If
                        End If

                        If Not Respuesta.DatosPresentacion Is Nothing Then
                            ' CSV is written only when non-empty, so an empty value leaves the
                            ' column DBNull.
                            If Length(Respuesta.DatosPresentacion.CSV) > 0 Then drNew("CSV") = Respuesta.DatosPresentacion.CSV
                            drNew("NIFPresentador") = Respuesta.DatosPresentacion.NIFPresentador
                            drNew("TimestampPresentacion") = General.FormatoDateLocal(Respuesta.DatosPresentacion.TimestampPresentacion)
                        End If

                        ' Concatenating with String.Empty turns a Nothing timestamp into an empty
                        ' string before the comparison. Equal timestamps, or both Nothing, give
                        ' False; any difference gives True. The column stays DBNull unless both
                        ' parent elements are present.
                        If Not Respuesta.DatosPresentacion Is Nothing AndAlso Not Respuesta.EstadoFactura Is Nothing Then drNew("Modificada") = Not [String].Concat(Respuesta.DatosPresentacion.TimestampPresentacion, [String].Empty) = [String].Concat(Respuesta.EstadoFactura.TimestampUltimaModificacion, [String].Empty)

                        If Not Respuesta.DatosDescuadreContraparte Is Nothing Then
                            ' Each discrepancy amount is written only when present, so the absent
                            ' ones remain DBNull rather than 0.
                            If Length(Respuesta.DatosDescuadreContraparte.SumBaseImponible) > 0 Then drNew("DescuadreSumBaseImponible") = General.FormatoNumericoLocal(Respuesta.DatosDescuadreContraparte.SumBaseImponible)
                            If Length(Respuesta.DatosDescuadreContraparte.SumBaseImponibleISP) > 0 Then drNew("DescuadreSumBaseImponibleISP") = General.FormatoNumericoLocal(Respuesta.DatosDescuadreContraparte.SumBaseImponibleISP)
                            If Length(Respuesta.DatosDescuadreContraparte.SumCuota) > 0 Then drNew("DescuadreSumCuota") = General.FormatoNumericoLocal(Respuesta.DatosDescuadreContraparte.SumCuota)
                            If Length(Respuesta.DatosDescuadreContraparte.SumCuotaRecargoEquivalencia) > 0 Then drNew("DescuadreSumCuotaRecargoEquivalencia") = General.FormatoNumericoLocal(Respuesta.DatosDescuadreContraparte.SumCuotaRecargoEquivalencia)
                            If Length(Respuesta.DatosDescuadreContraparte.ImporteTotal) > 0 Then drNew("DescuadreImporteTotal") = General.FormatoNumericoLocal(Respuesta.DatosDescuadreContraparte.ImporteTotal)
                        End If

                        ' PrepararDatosFactura fills the remaining invoice columns of this same
                        ' row. A record without DatosFacturaEmitida is still listed, with those
                        ' columns DBNull.
                        If Not Respuesta.DatosFacturaEmitida Is Nothing Then
                            Dim PrepararDatosFacturaData As New DataPrepararDatosFactura(Respuesta.DatosFacturaEmitida, drNew)
                            PrepararDatosFactura(PrepararDatosFacturaData, Listas)

                        End If

                        dtRespuesta.Rows.Add(drNew)
                    Next
                End If

                ' Built only on the path where Result is not Nothing.
                Dim result As New DataTratarRespuestaConsultaFEmitidasResult()
                result.dt = dtRespuesta

                Return result
            Else

            End If
        End If
    End Function

    ''' <summary>
    ''' Same flow as TratarRespuestaConsultaFEmitidas for the per-customer query, with the same
    ''' Nothing returns and the same need for rows in every list. Here the customer name, NIF and
    ''' period come from each record rather than from the response header, and only cuadre state is
    ''' copied from EstadoFactura.
    ''' </summary>
    Public Function TratarRespuestaConsultaFEmitidasCliente(ByVal data As DataTratarRespuestaConsultaFEmitidasCliente, ByVal ListaCodigos As DataTable) As DataTratarRespuestaConsultaFEmitidasResult
        If Not ListaCodigos Is Nothing AndAlso ListaCodigos.Rows.Count <> 0 Then
            Dim vejercicio As String

            Dim Listas As New Hashtable

            Dim IDLTipoPeriodo As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.TipoPeriodo)
            Dim dtTipoPeriodo As DataTable = (From c In ListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = IDLTipoPeriodo Select c).CopyToDataTable()
            Listas(enumSIIListaCodigos.TipoPeriodo) = dtTipoPeriodo

            Dim IDLClaveRegEsp As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.ClaveRegimenEspecialOtraAT)
            Dim dtClaveRegEsp As DataTable = (From c In ListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = IDLClaveRegEsp Select c).CopyToDataTable()
            Listas(enumSIIListaCodigos.ClaveRegimenEspecialOtraAT) = dtClaveRegEsp

            Dim IDLTipoFactura As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.TipoFactura)
            Dim dtTipoFactura As DataTable = (From c In ListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = IDLTipoFactura Select c).CopyToDataTable()
            Listas(enumSIIListaCodigos.TipoFactura) = dtTipoFactura

            Dim IDLEstadoCuadre As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.EstadoCuadre)
            Dim dtEstadoCuadre As DataTable = (From c In ListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = IDLEstadoCuadre Select c).CopyToDataTable()
            Listas(enumSIIListaCodigos.EstadoCuadre) = dtEstadoCuadre

            Dim IDLTipoIdentificacion As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.TipoIdentificacion)
            Dim dtTipoIdentificacion As DataTable = (From c In ListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = IDLTipoIdentificacion Select c).CopyToDataTable()
            Listas(enumSIIListaCodigos.TipoIdentificacion) = dtTipoIdentificacion

            Dim IDLCausaExencion As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.CausaExencion)
            Dim dtListaExenciones As DataTable = (From c In ListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = IDLCausaExencion Select c).CopyToDataTable()
            Listas(enumSIIListaCodigos.CausaExencion) = dtListaExenciones

            ' Stores the received file name before any record is read, as the issued-invoice
            ' method does.
            Dim SCE As New SIIControlEnvio
            Dim dt As DataTable = New SIIControlEnvio().SelOnPrimaryKey(data.IDSIIControlEnvio)

            If dt.Rows.Count > 0 Then
                Dim dr As DataRow = dt.Rows(0)

                dr("FicheroRecibido") = data.NombreFicheroRespuesta

                SCE.Update(dt)
            End If
            If Not data.Result Is Nothing Then

                Dim dtRespuesta As DataTable = GetDtRespuestaFacturasCliente()
                ' Any other ResultadoConsulta returns the table with columns only.
                If data.Result.ResultadoConsulta = FacturasEmitidas.ResultadoConsultaType.Correcta Then
                    For Each Respuesta As FacturasEmitidas.RegistroRespuestaConsultaFactInformadasClienteType In data.Result.RegistroRespuestaConsultaLRFactInformadasCliente
                        Dim drNew As DataRow = dtRespuesta.NewRow()
                        ' A new Guid per row, so the ID matches no stored record.
                        drNew("ID") = Guid.NewGuid
                        drNew("NombreRazon") = Respuesta.Cliente.NombreRazon
                        drNew("NIF") = Respuesta.Cliente.NIF
                        vejercicio = Respuesta.PeriodoLiquidacion.Ejercicio

                        ' Here the period is taken from each record and compared with
                        ' SIIValorEnum. vTempPeri keeps the record's own value as text when no
                        ' description matches.
                        Dim vPeriodo As TipoPeriodoType = Respuesta.PeriodoLiquidacion.Periodo
                        Dim vTempPeri As String = Respuesta.PeriodoLiquidacion.Periodo
                        If Not dtTipoPeriodo Is Nothing Then
                            Dim Resul As List(Of DataRow)
                            Resul = (From p In dtTipoPeriodo Where Not p.IsNull("SIIValorEnum") AndAlso p("SIIValorEnum") = vPeriodo Select p).ToList
                            If Not Resul Is Nothing AndAlso Resul.Count > 0 Then vTempPeri = Resul(0)("DescCodigo")
                        End If
                        drNew("Periodo") = vTempPeri

                        If Not Respuesta.IDFactura Is Nothing Then
                            If Not Respuesta.IDFactura.IDEmisorFactura Is Nothing Then drNew("IDEmisorFactura") = Respuesta.IDFactura.IDEmisorFactura.NIF
                            drNew("NumSerieFacturaEmisor") = Respuesta.IDFactura.NumSerieFacturaEmisor
                            drNew("NumSerieFacturaEmisorResumenFin") = Respuesta.IDFactura.NumSerieFacturaEmisorResumenFin
                            drNew("FechaExpedicionFacturaEmisor") = General.FormatoDateLocal(Respuesta.IDFactura.FechaExpedicionFacturaEmisor)
                        End If

                        ' Only the cuadre columns come from EstadoFactura, because this table has
                        ' no registration-state or error columns.
                        If Not Respuesta.EstadoFactura Is Nothing Then
                            If Respuesta.EstadoFactura.EstadoCuadreSpecified Then
                                Dim ResultCuadre As List(Of DataRow)
                                If Not dtEstadoCuadre Is Nothing Then
                                    ResultCuadre = (From p In dtEstadoCuadre Where Not p.IsNull("SIIValorEnum") AndAlso p("SIIValorEnum") = Respuesta.EstadoFactura.EstadoCuadre Select p).ToList
                                End If

                                If Not ResultCuadre Is Nothing AndAlso ResultCuadre.Count > 0 Then
                                    drNew("EstadoCuadre") = ResultCuadre(0)("DescCodigo")
                                Else
                                    drNew("EstadoCuadre") = Respuesta.EstadoFactura.EstadoCuadre.ToString
                                End If
                                drNew("TimestampEstadoCuadre") = General.FormatoDateLocal(Respuesta.EstadoFactura.TimestampEstadoCuadre)
                            End If
                        End If

                        ' PrepararDatosFacturaCliente fills the remaining columns of this row
                        ' before the row is added.
                        If Not Respuesta.DatosFacturaInformadaCliente Is Nothing Then
                            Dim PrepararDatosFacturaData As New DataPrepararDatosFacturaCliente(Respuesta.DatosFacturaInformadaCliente, drNew)
                            PrepararDatosFacturaCliente(PrepararDatosFacturaData, Listas)

                        End If

                        dtRespuesta.Rows.Add(drNew)
                    Next
                End If
                Dim result As New DataTratarRespuestaConsultaFEmitidasResult()
                result.dt = dtRespuesta
                Return result
            Else

            End If
        End If
    End Function

    ''' <summary>
    ''' Saves the received file name, then records the response as control lines for the sales
    ''' invoice in data.ID, unless its newest stored line is already Correcta. Finally it triggers
    ''' the invoice update when the first row it inspects is Correcta and carries an invoice id.
    ''' </summary>
    Public Sub VerificarRegistroConsultaFEmitidas(ByVal data As DataTratarRespuestaConsultaFEmitidas, ByVal ListaCodigos As DataTable)

        Dim SCE As New SIIControlEnvio
        ' Same file-name update as in the TratarRespuesta methods, done first and whether or not
        ' Result is present.
        Dim dt As DataTable = New SIIControlEnvio().SelOnPrimaryKey(data.IDSIIControlEnvio)
        If dt.Rows.Count > 0 Then
            Dim dr As DataRow = dt.Rows(0)

            dr("FicheroRecibido") = data.NombreFicheroRespuesta

            SCE.Update(dt)
        End If

        ' SCEL both supplies the table for the new lines and saves it.
        Dim SCEL As New SIIControlEnvioLinea

        ' Reads the view filtered by IDFactura = data.ID, newest first by FechaCreacionAudi, so
        ' row 0 is the latest recorded outcome for this invoice.
        dt = New DataEngine().Filter("vSIIFECIExpertis", New Cyrinex.Expertis.Engine.NumberFilterItem("IDFactura", data.ID), Nothing, "FechaCreacionAudi DESC", False, False)

        ' OrElse short-circuits, so Rows(0) is read only when a row exists. With no stored rows,
        ' or a newest row in another state, plus a non-null Result, new lines are written. A
        ' newest row already Correcta skips the insert.
        If (dt Is Nothing OrElse dt.Rows.Count = 0 OrElse dt.Rows(0)("EstadoRegistro") <> FacturasEmitidas.EstadoRegistroType.Correcta) AndAlso Not data.Result Is Nothing Then

            ' A query that was not Correcta writes no lines and leaves dt holding the view rows.
            If data.Result.ResultadoConsulta = FacturasEmitidas.ResultadoConsultaType.Correcta Then

                ' The header period values are copied into every line.
                Dim Ejercicio As String = data.Result.PeriodoLiquidacion.Ejercicio
                Dim Periodo As String = data.Result.PeriodoLiquidacion.Periodo

                ' dt now holds the new, unsaved lines instead of the view rows, which changes what
                ' the final check below inspects.
                dt = SCEL.AddNew()

                ' One line per response record, all under the same control envelope.
                For Each Respuesta As RegistroRespuestaConsultaEmitidasType In data.Result.RegistroRespuestaConsultaLRFacturasEmitidas
                    Dim dr As DataRow = dt.NewRow
                    dr("IDSIIControlEnvioLinea") = Guid.NewGuid
                    dr("IDSIIControlEnvio") = data.IDSIIControlEnvio
                    dr("Ejercicio") = Ejercicio
                    dr("Periodo") = Periodo
                    ' Every line points to the same invoice, data.ID, which is the id the final
                    ' check reads back.
                    dr("IDFacturaVenta") = data.ID

                    ' CSV, key and state columns are written only when their parent elements are
                    ' present; otherwise they stay DBNull.
                    If Not Respuesta.DatosPresentacion Is Nothing Then
                        If Length(Respuesta.DatosPresentacion.CSV) > 0 Then dr("CSV") = Respuesta.DatosPresentacion.CSV
                    End If

                    If Not Respuesta.IDFactura Is Nothing Then
                        If Not Respuesta.IDFactura.IDEmisorFactura Is Nothing Then dr("IDEmisor") = Respuesta.IDFactura.IDEmisorFactura.NIF
                        dr("NumSerieFacturaEmisor") = Respuesta.IDFactura.NumSerieFacturaEmisor
                        dr("NumSerieFacturaEmisorResuFin") = Respuesta.IDFactura.NumSerieFacturaEmisorResumenFin
                        dr("FechaFacturaExpedicionEmisor") = General.FormatoDateLocal(Respuesta.IDFactura.FechaExpedicionFacturaEmisor)
                    End If

                    If Not Respuesta.EstadoFactura Is Nothing Then
                        dr("EstadoRegistro") = Respuesta.EstadoFactura.EstadoRegistro
                        dr("CodigoError") = Respuesta.EstadoFactura.CodigoErrorRegistro
                        dr("DescripcionError") = Respuesta.EstadoFactura.DescripcionErrorRegistro
                    End If
                    dt.Rows.Add(dr)
                Next


                ' Persists all the new lines in one call.
                SCEL.Update(dt)
            End If
        End If

        ' Inspects whichever rows dt holds here: the newly added lines after an insert, otherwise
        ' the view rows. Only row 0 is checked. For example, a single record answered Correcta
        ' creates a line with IDFacturaVenta = data.ID, so ActualizarFacturaVenta runs for that
        ' invoice.
        If dt.Rows.Count > 0 AndAlso dt.Rows(0)("EstadoRegistro") = FacturasEmitidas.EstadoRegistroType.Correcta AndAlso Not IsDBNull(dt.Rows(0)("IDFacturaVenta")) Then
            Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Integer)(AddressOf SIIControlEnvio.ActualizarFacturaVenta, dt.Rows(0)("IDFacturaVenta"))
        End If

    End Sub

    ''' <summary>
    ''' Fills the invoice-detail columns of data.drNew from one issued invoice. It sums the taxable
    ''' and exempt amounts over the breakdown and translates codes through the lists in Listas. Each
    ''' lookup takes the first list row with a matching SIIValorEnum and otherwise falls back to the
    ''' raw value as text.
    ''' </summary>
    Public Sub PrepararDatosFactura(ByVal data As DataPrepararDatosFactura, ByVal Listas As Hashtable)
        ' A missing Hashtable key yields Nothing. A missing TipoFactura list leaves that column
        ' DBNull; the other lookups then store the raw code instead.
        Dim dtTipoFactura As DataTable = Listas(enumSIIListaCodigos.TipoFactura)
        Dim dtClaveRegEsp As DataTable = Listas(enumSIIListaCodigos.ClaveRegimenEspecialOtraAT)
        Dim dtTipoIdentificacion As DataTable = Listas(enumSIIListaCodigos.TipoIdentificacion)
        Dim dtListaExenciones As DataTable = Listas(enumSIIListaCodigos.CausaExencion)

        If Not dtTipoFactura Is Nothing Then
            ' A late-bound comparison of SIIValorEnum with the enum value under Option Strict Off;
            ' the DescCodigo of the first matching row is used.
            Dim result As List(Of DataRow) = (From p In dtTipoFactura Where Not p.IsNull("SIIValorEnum") AndAlso p("SIIValorEnum") = data.FacturaEmitida.TipoFactura Select p).ToList()

            If Not result Is Nothing AndAlso result.Count > 0 Then
                data.drNew("TipoFactura") = result(0)("DescCodigo")
            Else
                ' With the list present but no match, the enum member name is stored.
                data.drNew("TipoFactura") = data.FacturaEmitida.TipoFactura.ToString
            End If
        End If

        ' The Doubles start at 0, so an invoice without a breakdown still gets 0 in BaseImponible,
        ' CuotaRepercutida and BaseImponibleExencion.
        Dim BaseImponible As Double, CuotaRepercutida As Double
        Dim BaseImponibleExencion As Double

        data.drNew("ImporteTotal") = General.FormatoNumericoLocal(data.FacturaEmitida.ImporteTotal)

        ' Guarded by its Specified flag; the enum name is stored, not a list description.
        If data.FacturaEmitida.TipoRectificativaSpecified Then
            data.drNew("TipoRectificativa") = data.FacturaEmitida.TipoRectificativa.ToString
        End If

        ' All three rectification amounts are written together whenever the block is present.
        If Not data.FacturaEmitida.ImporteRectificacion Is Nothing Then
            data.drNew("BaseRectificada") = General.FormatoNumericoLocal(data.FacturaEmitida.ImporteRectificacion.BaseRectificada)
            data.drNew("CuotaRectificada") = General.FormatoNumericoLocal(data.FacturaEmitida.ImporteRectificacion.CuotaRectificada)
            data.drNew("CuotaRecargoRectificado") = General.FormatoNumericoLocal(data.FacturaEmitida.ImporteRectificacion.CuotaRecargoRectificado)
        End If

        If Not data.FacturaEmitida.BaseImponibleACoste Is Nothing Then data.drNew("BaseImponibleACoste") = General.FormatoNumericoLocal(data.FacturaEmitida.BaseImponibleACoste)

        ' Only the name is written here; the identification fields are handled further down.
        If Not data.FacturaEmitida.Contraparte Is Nothing Then data.drNew("ContraparteNombreRazon") = data.FacturaEmitida.Contraparte.NombreRazon

        ' Unlike the two additional keys, the main key is tested by its text length rather than by
        ' a Specified flag.
        If Length(data.FacturaEmitida.ClaveRegimenEspecialOTrascendencia) > 0 Then
            Dim ListOrigen As List(Of DataRow)
            If Not dtClaveRegEsp Is Nothing Then
                ListOrigen = (From p In dtClaveRegEsp Where Not p.IsNull("SIIValorEnum") AndAlso p("SIIValorEnum") = data.FacturaEmitida.ClaveRegimenEspecialOTrascendencia Select p).ToList()
            End If

            If Not ListOrigen Is Nothing AndAlso ListOrigen.Count > 0 Then
                data.drNew("ClaveRegimenEspecialOTrascendencia") = ListOrigen(0)("DescCodigo")
            Else
                data.drNew("ClaveRegimenEspecialOTrascendencia") = data.FacturaEmitida.ClaveRegimenEspecialOTrascendencia.ToString
            End If
        End If

        ' When the flag is False, ClaveRegimenEspecialOTrascendencia1 stays DBNull; the same holds
        ' for the second additional key.
        If data.FacturaEmitida.ClaveRegimenEspecialOTrascendenciaAdicional1Specified Then
            Dim ListOrigen As List(Of DataRow)
            If Not dtClaveRegEsp Is Nothing Then
                ListOrigen = (From p In dtClaveRegEsp Where Not p.IsNull("SIIValorEnum") AndAlso p("SIIValorEnum") = data.FacturaEmitida.ClaveRegimenEspecialOTrascendenciaAdicional1 Select p).ToList()
            End If

            If Not ListOrigen Is Nothing AndAlso ListOrigen.Count > 0 Then
                data.drNew("ClaveRegimenEspecialOTrascendencia1") = ListOrigen(0)("DescCodigo")
            Else
                data.drNew("ClaveRegimenEspecialOTrascendencia1") = data.FacturaEmitida.ClaveRegimenEspecialOTrascendenciaAdicional1.ToString
            End If
        End If

        If data.FacturaEmitida.ClaveRegimenEspecialOTrascendenciaAdicional2Specified Then
            Dim ListOrigen As List(Of DataRow)
            If Not dtClaveRegEsp Is Nothing Then
                ListOrigen = (From p In dtClaveRegEsp Where Not p.IsNull("SIIValorEnum") AndAlso p("SIIValorEnum") = data.FacturaEmitida.ClaveRegimenEspecialOTrascendenciaAdicional2 Select p).ToList()
            End If

            If Not ListOrigen Is Nothing AndAlso ListOrigen.Count > 0 Then
                data.drNew("ClaveRegimenEspecialOTrascendencia2") = ListOrigen(0)("DescCodigo")
            Else
                data.drNew("ClaveRegimenEspecialOTrascendencia2") = data.FacturaEmitida.ClaveRegimenEspecialOTrascendenciaAdicional2.ToString
            End If
        End If

        ' Written only when non-empty.
        If Length(data.FacturaEmitida.NumRegistroAcuerdoFacturacion) > 0 Then data.drNew("NumRegistroAcuerdoFacturacion") = data.FacturaEmitida.NumRegistroAcuerdoFacturacion


        ' An IDOtroType counterparty gets its country, id and id type. Any other item is written
        ' as it is to ContraparteID, leaving the ISO and type columns DBNull.
        If Not data.FacturaEmitida.Contraparte Is Nothing Then
            If TypeOf data.FacturaEmitida.Contraparte.Item Is IDOtroType Then
                Dim Contraparte As IDOtroType = data.FacturaEmitida.Contraparte.Item

                ' The country code is written only when its Specified flag is set.
                If Contraparte.CodigoPaisSpecified Then data.drNew("ContraparteCodigoISO") = Contraparte.CodigoPais

                data.drNew("ContraparteID") = Contraparte.ID

                Dim ListOrigen As List(Of DataRow)
                If Not dtTipoIdentificacion Is Nothing Then
                    ' The id type is translated through TipoIdentificacion; with no match or no
                    ' list, the raw IDType is stored.
                    ListOrigen = (From p In dtTipoIdentificacion Where Not p.IsNull("SIIValorEnum") AndAlso p("SIIValorEnum") = Contraparte.IDType Select p).ToList()
                End If

                If Not ListOrigen Is Nothing AndAlso ListOrigen.Count > 0 Then
                    data.drNew("ContraparteIDTipo") = ListOrigen(0)("DescCodigo")
                Else
                    data.drNew("ContraparteIDTipo") = Contraparte.IDType
                End If

            Else
                data.drNew("ContraparteID") = data.FacturaEmitida.Contraparte.Item
            End If
        End If

        ' Starts as an empty array with upper bound -1 and grows by one slot for each exempt line
        ' that has a cause.
        Dim CausaExencionArray(-1) As String

        If Not data.FacturaEmitida.TipoDesglose Is Nothing AndAlso Not data.FacturaEmitida.TipoDesglose.Item Is Nothing Then
            ' The no-breakdown form holds one Sujeta block; the breakdown form below may hold both
            ' services and deliveries, all summed into the same totals.
            If TypeOf data.FacturaEmitida.TipoDesglose.Item Is TipoSinDesgloseType Then
                Dim TipoSinDesglose As TipoSinDesgloseType = data.FacturaEmitida.TipoDesglose.Item
                If Not TipoSinDesglose.Sujeta Is Nothing Then
                    If Not TipoSinDesglose.Sujeta.NoExenta Is Nothing AndAlso Not TipoSinDesglose.Sujeta.NoExenta.DesgloseIVA Is Nothing Then

                        ' Example: two DesgloseIVA lines with bases 100 and 50 and quotas 21 and
                        ' 10.5 give BaseImponible 150 and CuotaRepercutida 31.5.
                        For Each DetalleIVAEmitidaType As DetalleIVAEmitidaType In TipoSinDesglose.Sujeta.NoExenta.DesgloseIVA
                            BaseImponible += General.FormatoNumericoLocal(DetalleIVAEmitidaType.BaseImponible)
                            CuotaRepercutida += General.FormatoNumericoLocal(DetalleIVAEmitidaType.CuotaRepercutida)
                        Next
                    End If
                    ' Exenta is an array, and an empty one is skipped just like Nothing.
                    If Not TipoSinDesglose.Sujeta.Exenta Is Nothing AndAlso TipoSinDesglose.Sujeta.Exenta.Length > 0 Then

                        For Each DetalleExenta As DetalleExentaType In TipoSinDesglose.Sujeta.Exenta
                            ' An exempt line without a cause adds neither its cause nor its base,
                            ' so BaseImponibleExencion counts only lines that have a cause.
                            If DetalleExenta.CausaExencionSpecified Then
                                ' ReDim Preserve copies into a one-slot-larger array. UBound goes
                                ' from -1 to 0, so the first cause lands at index 0.
                                ReDim Preserve CausaExencionArray(UBound(CausaExencionArray) + 1)
                                CausaExencionArray(UBound(CausaExencionArray)) = DetalleExenta.CausaExencion
                                BaseImponibleExencion += General.FormatoNumericoLocal(DetalleExenta.BaseImponible)
                            End If
                        Next

                    End If
                End If
            Else

                ' When both are present, PrestacionServicios and Entrega amounts are added
                ' together.
                If TypeOf data.FacturaEmitida.TipoDesglose.Item Is TipoConDesgloseType Then
                    Dim TipoConDesglose As TipoConDesgloseType = data.FacturaEmitida.TipoDesglose.Item

                    ' Services are summed before deliveries; since both feed the same totals and
                    ' cause array, the order affects only the sequence of collected causes.
                    If Not TipoConDesglose.PrestacionServicios Is Nothing AndAlso Not TipoConDesglose.PrestacionServicios.Sujeta Is Nothing Then
                        If Not TipoConDesglose.PrestacionServicios.Sujeta.NoExenta Is Nothing AndAlso Not TipoConDesglose.PrestacionServicios.Sujeta.NoExenta.DesgloseIVA Is Nothing Then
                            For Each DetalleIVAEmitidaPrestacionType As DetalleIVAEmitidaPrestacionType In TipoConDesglose.PrestacionServicios.Sujeta.NoExenta.DesgloseIVA
                                BaseImponible += General.FormatoNumericoLocal(DetalleIVAEmitidaPrestacionType.BaseImponible)
                                CuotaRepercutida += General.FormatoNumericoLocal(DetalleIVAEmitidaPrestacionType.CuotaRepercutida)
                            Next
                        End If

                        ' Same cause and base rules as in the no-breakdown branch.
                        If Not TipoConDesglose.PrestacionServicios.Sujeta.Exenta Is Nothing AndAlso TipoConDesglose.PrestacionServicios.Sujeta.Exenta.Length > 0 Then

                            For Each DetalleExenta As DetalleExentaType In TipoConDesglose.PrestacionServicios.Sujeta.Exenta
                                If DetalleExenta.CausaExencionSpecified Then
                                    ReDim Preserve CausaExencionArray(UBound(CausaExencionArray) + 1)
                                    CausaExencionArray(UBound(CausaExencionArray)) = DetalleExenta.CausaExencion
                                    BaseImponibleExencion += General.FormatoNumericoLocal(DetalleExenta.BaseImponible)
                                End If
                            Next

                        End If

                    End If

                        If Not TipoConDesglose.Entrega Is Nothing AndAlso Not TipoConDesglose.Entrega.Sujeta Is Nothing Then

                            If Not TipoConDesglose.Entrega.Sujeta.NoExenta Is Nothing AndAlso Not TipoConDesglose.Entrega.Sujeta.NoExenta.DesgloseIVA Is Nothing Then
                                ' Delivery lines add to the same BaseImponible and
                                ' CuotaRepercutida as any service lines.
                                For Each DetalleIVAEmitidaType As DetalleIVAEmitidaType In TipoConDesglose.Entrega.Sujeta.NoExenta.DesgloseIVA
                                    BaseImponible += General.FormatoNumericoLocal(DetalleIVAEmitidaType.BaseImponible)
                                    CuotaRepercutida += General.FormatoNumericoLocal(DetalleIVAEmitidaType.CuotaRepercutida)
                                Next
                            End If

                            If Not TipoConDesglose.Entrega.Sujeta.Exenta Is Nothing AndAlso TipoConDesglose.Entrega.Sujeta.Exenta.Length > 0 Then

                                For Each DetalleExenta As DetalleExentaType In TipoConDesglose.Entrega.Sujeta.Exenta
                                    If DetalleExenta.CausaExencionSpecified Then
                                        ReDim Preserve CausaExencionArray(UBound(CausaExencionArray) + 1)
                                        CausaExencionArray(UBound(CausaExencionArray)) = DetalleExenta.CausaExencion
                                        BaseImponibleExencion += General.FormatoNumericoLocal(DetalleExenta.BaseImponible)
                                    End If
                                Next

                            End If

                        End If

                End If

            End If
        End If

        ' The Double totals are written as text and converted back by the Double columns; they are
        ' written even when 0.
        data.drNew("BaseImponible") = BaseImponible.ToString
        data.drNew("CuotaRepercutida") = CuotaRepercutida.ToString

        ' Example: with three causes collected, the query returns descriptions in list-table
        ' order, each list row once, so a cause repeated on two lines shows once. Causes without a
        ' list row are dropped as long as another one matches. The raw causes are joined with
        ' commas only when none match.
        If CausaExencionArray.Length > 0 Then
            Dim ListOrigen As List(Of String)
            If Not dtListaExenciones Is Nothing Then
                ' Contains on the String array uses ordinal equality, unlike the = comparisons
                ' elsewhere, which follow Option Compare Text.
                ListOrigen = (From p In dtListaExenciones Where Not p.IsNull("SIIValorEnum") AndAlso CausaExencionArray.Contains(CStr(p("SIIValorEnum"))) Select CStr(p("DescCodigo"))).ToList()
            End If

            If Not ListOrigen Is Nothing AndAlso ListOrigen.Count > 0 Then
                data.drNew("CausaExencion") = [String].Join(",", ListOrigen.ToArray)
            Else
                data.drNew("CausaExencion") = [String].Join(",", CausaExencionArray)
            End If
        End If

        ' Always written, and 0 when no exempt line had a cause.
        data.drNew("BaseImponibleExencion") = BaseImponibleExencion.ToString

    End Sub
    ''' <summary>
    ''' Per-customer counterpart of PrepararDatosFactura. It writes the type, total, rectification,
    ''' cost base, regime-key and agreement columns with the same first-match lookups, and it reads
    ''' no breakdown or counterparty data.
    ''' </summary>
    Public Sub PrepararDatosFacturaCliente(ByVal data As DataPrepararDatosFacturaCliente, ByVal Listas As Hashtable)
        Dim dtTipoFactura As DataTable = Listas(enumSIIListaCodigos.TipoFactura)
        Dim dtClaveRegEsp As DataTable = Listas(enumSIIListaCodigos.ClaveRegimenEspecialOtraAT)
        Dim dtTipoIdentificacion As DataTable = Listas(enumSIIListaCodigos.TipoIdentificacion)
        Dim dtListaExenciones As DataTable = Listas(enumSIIListaCodigos.CausaExencion)

        ' When the TipoFactura list is missing, the column stays DBNull; with the list present but
        ' no match, the enum member name is stored.
        If Not dtTipoFactura Is Nothing Then
            Dim result As List(Of DataRow) = (From p In dtTipoFactura Where Not p.IsNull("SIIValorEnum") AndAlso p("SIIValorEnum") = data.FacturaEmitida.TipoFactura Select p).ToList()

            If Not result Is Nothing AndAlso result.Count > 0 Then
                data.drNew("TipoFactura") = result(0)("DescCodigo")
            Else
                data.drNew("TipoFactura") = data.FacturaEmitida.TipoFactura.ToString
            End If
        End If

        Dim BaseImponibleExencion As String
        Dim CausaExencion As String

        ' ImporteTotal is copied as given; no totals are summed in this method.
        data.drNew("ImporteTotal") = General.FormatoNumericoLocal(data.FacturaEmitida.ImporteTotal)

        If data.FacturaEmitida.TipoRectificativaSpecified Then
            data.drNew("TipoRectificativa") = data.FacturaEmitida.TipoRectificativa.ToString
        End If

        ' All three rectification amounts are written together whenever the block is present.
        If Not data.FacturaEmitida.ImporteRectificacion Is Nothing Then
            data.drNew("BaseRectificada") = General.FormatoNumericoLocal(data.FacturaEmitida.ImporteRectificacion.BaseRectificada)
            data.drNew("CuotaRectificada") = General.FormatoNumericoLocal(data.FacturaEmitida.ImporteRectificacion.CuotaRectificada)
            data.drNew("CuotaRecargoRectificado") = General.FormatoNumericoLocal(data.FacturaEmitida.ImporteRectificacion.CuotaRecargoRectificado)
        End If

        If Not data.FacturaEmitida.BaseImponibleACoste Is Nothing Then data.drNew("BaseImponibleACoste") = General.FormatoNumericoLocal(data.FacturaEmitida.BaseImponibleACoste)


        ' Same lookup and fallback rules as the regime keys in PrepararDatosFactura.
        If Length(data.FacturaEmitida.ClaveRegimenEspecialOTrascendencia) > 0 Then
            Dim ListOrigen As List(Of DataRow)
            If Not dtClaveRegEsp Is Nothing Then
                ListOrigen = (From p In dtClaveRegEsp Where Not p.IsNull("SIIValorEnum") AndAlso p("SIIValorEnum") = data.FacturaEmitida.ClaveRegimenEspecialOTrascendencia Select p).ToList()
            End If

            If Not ListOrigen Is Nothing AndAlso ListOrigen.Count > 0 Then
                data.drNew("ClaveRegimenEspecialOTrascendencia") = ListOrigen(0)("DescCodigo")
            Else
                data.drNew("ClaveRegimenEspecialOTrascendencia") = data.FacturaEmitida.ClaveRegimenEspecialOTrascendencia.ToString
            End If
        End If

        ' When a Specified flag is False, the matching additional-key column stays DBNull.
        If data.FacturaEmitida.ClaveRegimenEspecialOTrascendenciaAdicional1Specified Then
            Dim ListOrigen As List(Of DataRow)
            If Not dtClaveRegEsp Is Nothing Then
                ListOrigen = (From p In dtClaveRegEsp Where Not p.IsNull("SIIValorEnum") AndAlso p("SIIValorEnum") = data.FacturaEmitida.ClaveRegimenEspecialOTrascendenciaAdicional1 Select p).ToList()
            End If

            If Not ListOrigen Is Nothing AndAlso ListOrigen.Count > 0 Then
                data.drNew("ClaveRegimenEspecialOTrascendencia1") = ListOrigen(0)("DescCodigo")
            Else
                data.drNew("ClaveRegimenEspecialOTrascendencia1") = data.FacturaEmitida.ClaveRegimenEspecialOTrascendenciaAdicional1.ToString
            End If
        End If

        If data.FacturaEmitida.ClaveRegimenEspecialOTrascendenciaAdicional2Specified Then
            Dim ListOrigen As List(Of DataRow)
            If Not dtClaveRegEsp Is Nothing Then
                ListOrigen = (From p In dtClaveRegEsp Where Not p.IsNull("SIIValorEnum") AndAlso p("SIIValorEnum") = data.FacturaEmitida.ClaveRegimenEspecialOTrascendenciaAdicional2 Select p).ToList()
            End If

            If Not ListOrigen Is Nothing AndAlso ListOrigen.Count > 0 Then
                data.drNew("ClaveRegimenEspecialOTrascendencia2") = ListOrigen(0)("DescCodigo")
            Else
                data.drNew("ClaveRegimenEspecialOTrascendencia2") = data.FacturaEmitida.ClaveRegimenEspecialOTrascendenciaAdicional2.ToString
            End If
        End If


        If Length(data.FacturaEmitida.NumRegistroAcuerdoFacturacion) > 0 Then data.drNew("NumRegistroAcuerdoFacturacion") = data.FacturaEmitida.NumRegistroAcuerdoFacturacion


        If Length(CausaExencion) > 0 Then
            Dim ListOrigen As List(Of DataRow)
            If Not dtListaExenciones Is Nothing Then
                ListOrigen = (From p In dtListaExenciones Where Not p.IsNull("SIIValorEnum") AndAlso p("SIIValorEnum") = CausaExencion Select p).ToList()
            End If

            If Not ListOrigen Is Nothing AndAlso ListOrigen.Count > 0 Then
                data.drNew("CausaExencion") = ListOrigen(0)("DescCodigo")
            Else
                data.drNew("CausaExencion") = CausaExencion.ToString
            End If
        End If

        data.drNew("BaseImponibleExencion") = General.FormatoNumericoLocal(BaseImponibleExencion)

    End Sub


End Class
