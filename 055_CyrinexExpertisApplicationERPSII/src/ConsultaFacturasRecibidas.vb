' Converts the tax agency's answer to a query on received invoices into data rows.
' TratarRespuestaConsultaFRecibidas builds a display table shaped by GetDtRespuestaFacturas, fills
' each row itself and hands the invoice details to PrepararDatosFactura.
' VerificarRegistroConsultaFRecibidas instead writes the answer as SIIControlEnvioLinea records
' for a single purchase invoice. Both first stamp the response file name on the SIIControlEnvio
' record named in the request. Code values in the answer are replaced by descriptions from the
' code lists in ListaCodigos, falling back to the raw value when nothing matches, and Option
' Compare Text makes all of those string matches case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.SII

Public Class ConsultaFacturasRecibidas
    ''' <summary>
    ''' Input for both processing methods: the SIIControlEnvio key, the name of the file the answer
    ''' arrived in, and the parsed answer. Result may be Nothing, and each method checks for that
    ''' before reading it.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarRespuestaConsultaFRecibidas
        Public IDSIIControlEnvio As Guid
        Public Result As FacturasRecibidas.RespuestaConsultaLRFacturasRecibidasType
        Public NombreFicheroRespuesta As String
        ''' <summary>
        ''' The constructor does not set this, so it stays 0 unless the caller assigns it.
        ''' VerificarRegistroConsultaFRecibidas uses it both to filter existing lines by IDFactura
        ''' and as IDFacturaCompra on new lines.
        ''' </summary>
        Public ID As Integer
        Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As FacturasRecibidas.RespuestaConsultaLRFacturasRecibidasType)
            Me.IDSIIControlEnvio = IDSIIControlEnvio
            Me.Result = Result
            Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        End Sub
    End Class

    ''' <summary>
    ''' Wraps the table returned by TratarRespuestaConsultaFRecibidas: the GetDtRespuestaFacturas
    ''' columns, with one row per record in the answer.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarRespuestaConsultaFRecibidasResult
        Public dt As DataTable
    End Class

    ''' <summary>
    ''' Pairs one invoice's details from the answer with the row being built, so
    ''' PrepararDatosFactura writes straight into a row that its caller adds to the table
    ''' afterwards.
    ''' </summary>
    Public Class DataPrepararDatosFactura
        Public FacturaRecibida As FacturasRecibidas.FacturaRespuestaRecibidaType
        Public drNew As DataRow
        Public Sub New(ByVal FacturaRecibida As FacturasRecibidas.FacturaRespuestaRecibidaType, ByVal drNew As DataRow)
            Me.FacturaRecibida = FacturaRecibida
            Me.drNew = drNew
        End Sub
    End Class

    ''' <summary>
    ''' Builds the empty result table. Its column names must match every name written in
    ''' TratarRespuestaConsultaFRecibidas and PrepararDatosFactura, because assigning to a missing
    ''' column throws at run time. Columns never written for a record stay DBNull.
    ''' </summary>
    Public Function GetDtRespuestaFacturas() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Guid))
        dt.Columns.Add("Ejercicio", GetType(String))
        dt.Columns.Add("Periodo", GetType(String))
        dt.Columns.Add("IDEmisorFactura", GetType(String))
        dt.Columns.Add("NumSerieFacturaEmisor", GetType(String))
        dt.Columns.Add("NumSerieFacturaEmisorResumenFin", GetType(String))
        dt.Columns.Add("FechaExpedicionFacturaEmisor", GetType(Date))
        dt.Columns.Add("EstadoRegistro", GetType(String))
        dt.Columns.Add("CodigoError", GetType(String))
        dt.Columns.Add("DescripcionError", GetType(String))
        dt.Columns.Add("TimestampUltimaModificacion", GetType(String))
        dt.Columns.Add("NIFPresentador", GetType(String))
        dt.Columns.Add("TimestampPresentacion", GetType(String))
        dt.Columns.Add("CSV", GetType(String))
        dt.Columns.Add("TipoFactura", GetType(String))
        ' Amount columns are Double, so the values stored into them are converted from whatever
        ' General.FormatoNumericoLocal returns.
        dt.Columns.Add("BaseImponible", GetType(Double))
        dt.Columns.Add("CuotaSoportada", GetType(Double))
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
        dt.Columns.Add("FechaRegContable", GetType(Date))
        dt.Columns.Add("CuotaDeducible", GetType(Double))
        dt.Columns.Add("NumRegistroAcuerdoFacturacion", GetType(String))
        dt.Columns.Add("EstadoCuadre", GetType(String))
        dt.Columns.Add("TimestampEstadoCuadre", GetType(String))
        ' Set only when the record has both presentation data and invoice state; otherwise it
        ' stays DBNull rather than False.
        dt.Columns.Add("Modificada", GetType(Boolean))
        dt.Columns.Add("DescuadreSumBaseImponible", GetType(Double))
        dt.Columns.Add("DescuadreSumBaseImponibleISP", GetType(Double))
        dt.Columns.Add("DescuadreSumCuota", GetType(Double))
        dt.Columns.Add("DescuadreSumCuotaRecargoEquivalencia", GetType(Double))
        dt.Columns.Add("DescuadreImporteTotal", GetType(Double))
        Return dt
    End Function

    ''' <summary>
    ''' Returns a result only when ListaCodigos has rows and data.Result is not Nothing. Every other
    ''' path ends without a Return, so the caller gets Nothing. The file name is still saved on the
    ''' control record whenever ListaCodigos has rows, even when the answer itself is Nothing.
    ''' </summary>
    Public Function TratarRespuestaConsultaFRecibidas(ByVal data As DataTratarRespuestaConsultaFRecibidas, ByVal ListaCodigos As DataTable) As DataTratarRespuestaConsultaFRecibidasResult
        Dim Ejercicio As String = Nothing
        Dim Periodo As String = Nothing
        ' Fiscal year and period come from the answer header and are shared by every record row
        ' written below.
        If data.Result Is Nothing = False Then
            Ejercicio = data.Result.PeriodoLiquidacion.Ejercicio
            Periodo = data.Result.PeriodoLiquidacion.Periodo
        End If

        ' A missing or empty code list skips all processing, including the control-record update.
        If ListaCodigos Is Nothing OrElse ListaCodigos.Rows.Count = 0 Then
        Else
            'Cargamos las listas
            Dim Listas As New Hashtable

            ' Each list is picked out of ListaCodigos by the ID that SIIGeneral.GetIDLista returns
            ' for its enum value. It is stored in Listas under that same enum, so
            ' PrepararDatosFactura can fetch it by the same key.
            Dim g_IDLista1 As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos._1_Periodo)
            ' CopyToDataTable throws InvalidOperationException when the query yields no rows, so
            ' each of the five lists needs at least one entry in ListaCodigos.
            Dim dtLista1 As DataTable = (From p In ListaCodigos Where Not p.IsNull("IDLista") AndAlso p.Item("IDLista") = g_IDLista1 Select p).CopyToDataTable()
            Listas(enumSIIListaCodigos._1_Periodo) = dtLista1

            Dim g_IDLista302 As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos._302_ClaveRegimenEspecialOTrascendencia)
            Dim dtLista302 As DataTable = (From p In ListaCodigos Where Not p.IsNull("IDLista") AndAlso p.Item("IDLista") = g_IDLista302 Select p).CopyToDataTable()
            Listas(enumSIIListaCodigos._302_ClaveRegimenEspecialOTrascendencia) = dtLista302

            Dim g_IDLista202 As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos._202_TipoFactura)
            Dim dtLista202 As DataTable = (From p In ListaCodigos Where Not p.IsNull("IDLista") AndAlso p.Item("IDLista") = g_IDLista202 Select p).CopyToDataTable()
            Listas(enumSIIListaCodigos._202_TipoFactura) = dtLista202

            Dim g_IDLista23 As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos._23_EstadoCuadre)
            Dim dtLista23 As DataTable = (From p In ListaCodigos Where Not p.IsNull("IDLista") AndAlso p.Item("IDLista") = g_IDLista23 Select p).CopyToDataTable()
            Listas(enumSIIListaCodigos._23_EstadoCuadre) = dtLista23

            Dim g_IDLista4 As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos._4_TipoDeCodigoIdentificativo)
            Dim dtLista4 As DataTable = (From p In ListaCodigos Where Not p.IsNull("IDLista") AndAlso p.Item("IDLista") = g_IDLista4 Select p).CopyToDataTable()
            Listas(enumSIIListaCodigos._4_TipoDeCodigoIdentificativo) = dtLista4

            'Cargamos los datos del envio SII
            Dim SIIControlEnvio As New SIIControlEnvio
            ' One instance reads the control record through SelOnPrimaryKey and the other saves it
            ' through Update; both are SIIControlEnvio.
            Dim SIIControlEnvioBH As New SIIControlEnvio

            ' Only the first row found for the key is changed. If none exists, nothing is updated
            ' and processing continues.
            Dim dtSII As DataTable = SIIControlEnvioBH.SelOnPrimaryKey(data.IDSIIControlEnvio)
            If dtSII.Rows.Count > 0 Then
                Dim drSii As DataRow = dtSII.Rows(0)
                drSii.Item("FicheroRecibido") = data.NombreFicheroRespuesta
                SIIControlEnvio.Update(dtSII)
            End If
            If data.Result Is Nothing = False Then
                Dim dtRespuesta As DataTable = Me.GetDtRespuestaFacturas

                ' An answer with any other ResultadoConsulta still returns a table, but with no
                ' rows.
                If data.Result.ResultadoConsulta = FacturasRecibidas.ResultadoConsultaType.ConDatos Then
                    For Each Result As FacturasRecibidas.RegistroRespuestaConsultaRecibidasType In data.Result.RegistroRespuestaConsultaLRFacturasRecibidas
                        Dim drR As DataRow = dtRespuesta.NewRow
                        ' A fresh Guid per row keeps display rows distinct; it is not tied to any
                        ' stored key.
                        drR("ID") = Guid.NewGuid
                        drR("Ejercicio") = Ejercicio
                        ' Example: if Periodo is "01" and dtLista1 holds a row with SIIValorEnum
                        ' "01", the column gets that row's DescCodigo; with no match it keeps
                        ' "01". The lookup repeats for every record, because Periodo is fixed for
                        ' the whole answer.
                        Dim DescPeriodo As String = Periodo
                        If dtLista1 Is Nothing = False Then
                            Dim drP As List(Of DataRow) = (From p In dtLista1 Where Not p.IsNull("SIIValorEnum") AndAlso p.Item("SIIValorEnum") = Periodo Select p).ToList
                            If Not drP Is Nothing AndAlso drP.Count > 0 Then
                                DescPeriodo = drP.Item(0).Item("DescCodigo")
                            End If
                        End If
                        drR("Periodo") = DescPeriodo
                        'Datos para identificar la factura
                        If (Result.IDFactura Is Nothing) = False Then
                            If Result.IDFactura.IDEmisorFactura Is Nothing = False Then
                                If Result.IDFactura.IDEmisorFactura.Item Is Nothing = False Then
                                    ' The issuer is either an IDOtroType, of which only its ID is
                                    ' kept, or some other value, which is stored in the column as
                                    ' it is.
                                    If TypeOf Result.IDFactura.IDEmisorFactura.Item Is FacturasRecibidas.IDOtroType Then
                                        Dim oID As FacturasRecibidas.IDOtroType = Result.IDFactura.IDEmisorFactura.Item
                                        drR("IDEmisorFactura") = oID.ID
                                    Else
                                        drR("IDEmisorFactura") = Result.IDFactura.IDEmisorFactura.Item
                                    End If
                                End If
                            End If

                            drR("NumSerieFacturaEmisor") = Result.IDFactura.NumSerieFacturaEmisor
                            drR("NumSerieFacturaEmisorResumenFin") = Result.IDFactura.NumSerieFacturaEmisorResumenFin
                            ' Dates pass through General.FormatoDateLocal before filling the Date
                            ' column. The timestamp columns get the same treatment, although they
                            ' are String.
                            drR("FechaExpedicionFacturaEmisor") = General.FormatoDateLocal(Result.IDFactura.FechaExpedicionFacturaEmisor)
                        End If

                        If (Result.EstadoFactura Is Nothing) = False Then
                            drR("EstadoRegistro") = Result.EstadoFactura.EstadoRegistro
                            drR("CodigoError") = Result.EstadoFactura.CodigoErrorRegistro
                            drR("DescripcionError") = Result.EstadoFactura.DescripcionErrorRegistro
                            drR("TimestampUltimaModificacion") = General.FormatoDateLocal(Result.EstadoFactura.TimestampUltimaModificacion)
                            ' EstadoCuadre is optional in the answer. When its Specified flag is
                            ' False, both EstadoCuadre and its timestamp stay DBNull. A matching
                            ' dtLista23 entry supplies the description; otherwise the enum's name
                            ' is stored.
                            If Result.EstadoFactura.EstadoCuadreSpecified Then
                                Dim drP As List(Of DataRow)
                                If dtLista23 Is Nothing = False Then drP = (From p In dtLista23 Where Not p.IsNull("SIIValorEnum") AndAlso p.Item("SIIValorEnum") = Result.EstadoFactura.EstadoCuadre Select p).ToList
                                If Not drP Is Nothing AndAlso drP.Count > 0 Then
                                    drR("EstadoCuadre") = drP(0).Item("DescCodigo")
                                Else
                                    drR("EstadoCuadre") = Result.EstadoFactura.EstadoCuadre.ToString
                                End If
                                drR("TimestampEstadoCuadre") = General.FormatoDateLocal(Result.EstadoFactura.TimestampEstadoCuadre)
                            End If
                        End If
                        If (Result.DatosPresentacion Is Nothing) = False Then
                            ' Length guards against both Nothing and an empty string, leaving CSV
                            ' as DBNull in either case.
                            If Length(Result.DatosPresentacion.CSV) > 0 Then drR("CSV") = Result.DatosPresentacion.CSV
                            drR("NIFPresentador") = Result.DatosPresentacion.NIFPresentador
                            drR("TimestampPresentacion") = General.FormatoDateLocal(Result.DatosPresentacion.TimestampPresentacion)
                        End If
                        If Not Result.DatosPresentacion Is Nothing AndAlso Not Result.EstadoFactura Is Nothing Then
                            ' Concatenating with String.Empty turns Nothing into an empty string,
                            ' so two missing timestamps compare as equal. Equal raw values give
                            ' False and any difference gives True. The comparison uses the
                            ' answer's values, not the formatted columns.
                            drR("Modificada") = String.Concat(Result.DatosPresentacion.TimestampPresentacion, String.Empty) <> String.Concat(Result.EstadoFactura.TimestampUltimaModificacion, String.Empty)
                        End If
                        If (Result.DatosDescuadreContraparte Is Nothing) = False Then
                            ' Each mismatch amount is written only when non-empty text was
                            ' received, so absent totals stay DBNull instead of becoming zero.
                            If Length(Result.DatosDescuadreContraparte.SumBaseImponible) > 0 Then drR("DescuadreSumBaseImponible") = General.FormatoNumericoLocal(Result.DatosDescuadreContraparte.SumBaseImponible)
                            If Length(Result.DatosDescuadreContraparte.SumBaseImponibleISP) > 0 Then drR("DescuadreSumBaseImponibleISP") = General.FormatoNumericoLocal(Result.DatosDescuadreContraparte.SumBaseImponibleISP)
                            If Length(Result.DatosDescuadreContraparte.SumCuota) > 0 Then drR("DescuadreSumCuota") = General.FormatoNumericoLocal(Result.DatosDescuadreContraparte.SumCuota)
                            If Length(Result.DatosDescuadreContraparte.SumCuotaRecargoEquivalencia) > 0 Then drR("DescuadreSumCuotaRecargoEquivalencia") = General.FormatoNumericoLocal(Result.DatosDescuadreContraparte.SumCuotaRecargoEquivalencia)
                            If Length(Result.DatosDescuadreContraparte.ImporteTotal) > 0 Then drR("DescuadreImporteTotal") = General.FormatoNumericoLocal(Result.DatosDescuadreContraparte.ImporteTotal)
                        End If

                        ' Invoice type, amounts, counterpart and regime keys are filled on this
                        ' same row by PrepararDatosFactura before the row is added.
                        If (Result.DatosFacturaRecibida Is Nothing) = False Then
                            Dim p As New DataPrepararDatosFactura(Result.DatosFacturaRecibida, drR)
                            PrepararDatosFactura(p, Listas)
                        End If

                        dtRespuesta.Rows.Add(drR)
                    Next
                End If

                ' Reached for ConDatos answers and for all other results alike; in the latter case
                ' the table is empty.
                Dim rResult As New DataTratarRespuestaConsultaFRecibidasResult
                rResult.dt = dtRespuesta
                Return rResult
            End If
        End If
    End Function

    ''' <summary>
    ''' Records the answer for a single purchase invoice identified by data.ID. New
    ''' SIIControlEnvioLinea rows are written only when the invoice's latest existing line is not
    ''' Correcto. Afterwards the purchase invoice is updated through
    ''' SIIControlEnvio.ActualizarFacturaCompra when the first line at hand is Correcto.
    ''' </summary>
    Public Sub VerificarRegistroConsultaFRecibidas(ByVal data As DataTratarRespuestaConsultaFRecibidas, ByVal ListaCodigos As DataTable)

        'Cargamos los datos del envio SII
        Dim SIIControlEnvio As New SIIControlEnvio
        Dim SIIControlEnvioBH As New SIIControlEnvio

        ' Same control-record update as in TratarRespuestaConsultaFRecibidas, but here it does not
        ' depend on any code list.
        Dim dtSII As DataTable = SIIControlEnvioBH.SelOnPrimaryKey(data.IDSIIControlEnvio)
        If dtSII.Rows.Count > 0 Then
            Dim drSii As DataRow = dtSII.Rows(0)
            drSii.Item("FicheroRecibido") = data.NombreFicheroRespuesta
            SIIControlEnvio.Update(dtSII)
        End If

        Dim SIILinea As New SIIControlEnvioLinea
        ' Ordering by FechaCreacionAudi DESC puts the most recent line for the invoice first, so
        ' only the latest state decides below.
        Dim dt As DataTable = New BE.DataEngine().Filter("vSIIFRCIExpertis", New NumberFilterItem("IDFactura", data.ID), , "FechaCreacionAudi DESC")

        ' New lines are written when there is no earlier line or the latest one is not Correcto,
        ' and only if an answer was received. Example: if the latest line holds an error state, a
        ' new ConDatos answer adds fresh lines; if it is Correcto, nothing is written.
        If (dt Is Nothing OrElse dt.Rows.Count = 0 OrElse dt.Rows(0).Item("EstadoRegistro") <> FacturasEmitidas.EstadoRegistroType.Correcto) AndAlso Not data.Result Is Nothing Then
            If data.Result.ResultadoConsulta = FacturasRecibidas.ResultadoConsultaType.ConDatos Then
                Dim Ejercicio As String = data.Result.PeriodoLiquidacion.Ejercicio
                Dim Periodo As String = data.Result.PeriodoLiquidacion.Periodo

                ' dt is replaced by the new-lines table from SIILinea.AddNew, so the final check
                ' below reads the first line just written, not the one loaded from the view.
                dt = SIILinea.AddNew()
                For Each Result As FacturasRecibidas.RegistroRespuestaConsultaRecibidasType In data.Result.RegistroRespuestaConsultaLRFacturasRecibidas
                    Dim drL As DataRow = dt.NewRow

                    ' Each record in the answer becomes its own line under the same control record
                    ' and purchase invoice. Ejercicio and Periodo are stored as raw codes, without
                    ' the code-list lookup used for the display table.
                    drL("IDSIIControlEnvioLinea") = Guid.NewGuid()
                    drL("IDSIIControlEnvio") = data.IDSIIControlEnvio
                    drL("Ejercicio") = Ejercicio
                    drL("Periodo") = Periodo
                    drL("IDFacturaCompra") = data.ID

                    If (Result.DatosPresentacion Is Nothing) = False Then
                        If Length(Result.DatosPresentacion.CSV) > 0 Then drL("CSV") = Result.DatosPresentacion.CSV
                    End If
                    If Not Result.IDFactura Is Nothing Then
                        If Not Result.IDFactura.IDEmisorFactura Is Nothing Then
                            If Not Result.IDFactura.IDEmisorFactura.Item Is Nothing Then
                                If TypeOf Result.IDFactura.IDEmisorFactura.Item Is FacturasRecibidas.IDOtroType Then
                                    Dim oID As FacturasRecibidas.IDOtroType = Result.IDFactura.IDEmisorFactura.Item
                                    drL("IDEmisor") = oID.ID
                                Else
                                    drL("IDEmisor") = Result.IDFactura.IDEmisorFactura.Item
                                End If
                            End If
                        End If
                        drL("NumSerieFacturaEmisor") = Result.IDFactura.NumSerieFacturaEmisor
                        ' The line table uses its own column names (IDEmisor,
                        ' NumSerieFacturaEmisorResuFin, FechaFacturaExpedicionEmisor), which
                        ' differ from those of the display table.
                        drL("NumSerieFacturaEmisorResuFin") = Result.IDFactura.NumSerieFacturaEmisorResumenFin
                        drL("FechaFacturaExpedicionEmisor") = General.FormatoDateLocal(Result.IDFactura.FechaExpedicionFacturaEmisor)
                    End If

                    If (Result.EstadoFactura Is Nothing) = False Then
                        drL("EstadoRegistro") = Result.EstadoFactura.EstadoRegistro
                        drL("CodigoError") = Result.EstadoFactura.CodigoErrorRegistro
                        drL("DescripcionError") = Result.EstadoFactura.DescripcionErrorRegistro
                    End If
                    dt.Rows.Add(drL)
                Next

                ' All new lines are saved together, in one Update after the loop.
                SIILinea.Update(dt)
            End If
        End If

        ' Runs on whichever table dt holds: the view result when nothing was written, or the new
        ' lines. A Correcto first row that has a purchase-invoice ID passes that ID to
        ' SIIControlEnvio.ActualizarFacturaCompra through ExpertisApp.ExecuteTask.
        If dt.Rows.Count > 0 AndAlso dt.Rows(0).Item("EstadoRegistro") = FacturasEmitidas.EstadoRegistroType.Correcto AndAlso IsDBNull(dt.Rows(0).Item("IDFacturaCompra")) = False Then
            ExpertisApp.ExecuteTask(Of Integer)(AddressOf SIIControlEnvio.ActualizarFacturaCompra, dt.Rows(0).Item("IDFacturaCompra"))
        End If

    End Sub

    ''' <summary>
    ''' Fills the invoice-detail columns of data.drNew, replacing codes with descriptions from the
    ''' lists in Listas. A list missing from Listas comes back as Nothing. In that case TipoFactura
    ''' is left unset, while the regime keys and the counterpart ID type fall back to the raw value.
    ''' Contraparte is read without a Nothing check, so it must be present.
    ''' </summary>
    Public Sub PrepararDatosFactura(ByVal data As DataPrepararDatosFactura, ByVal Listas As Hashtable)
        ' These keys must match the ones TratarRespuestaConsultaFRecibidas used when it stored the
        ' lists.
        Dim ListaRI_1 As DataTable = Listas.Item(enumSIIListaCodigos._202_TipoFactura)
        Dim ListaRI_23 As DataTable = Listas.Item(enumSIIListaCodigos._302_ClaveRegimenEspecialOTrascendencia)
        Dim ListaRI_4 As DataTable = Listas.Item(enumSIIListaCodigos._4_TipoDeCodigoIdentificativo)

        If ListaRI_1 Is Nothing = False Then
            Dim drP As List(Of DataRow) = (From p In ListaRI_1 Where Not p.IsNull("SIIValorEnum") AndAlso p.Item("SIIValorEnum") = data.FacturaRecibida.TipoFactura Select p).ToList
            If Not drP Is Nothing AndAlso drP.Count > 0 Then
                data.drNew.Item("TipoFactura") = drP(0).Item("DescCodigo")
            Else
                data.drNew.Item("TipoFactura") = data.FacturaRecibida.TipoFactura.ToString
            End If
        End If
        ' ImporteTotal is written unconditionally, unlike the optional amounts below, which are
        ' guarded by Nothing or Specified checks.
        data.drNew.Item("ImporteTotal") = General.FormatoNumericoLocal(data.FacturaRecibida.ImporteTotal)

        If data.FacturaRecibida.TipoRectificativaSpecified Then data.drNew.Item("TipoRectificativa") = data.FacturaRecibida.TipoRectificativa.ToString
        ' The three rectified amounts are written together, and only when the rectification block
        ' exists.
        If data.FacturaRecibida.ImporteRectificacion Is Nothing = False Then
            data.drNew.Item("BaseRectificada") = General.FormatoNumericoLocal(data.FacturaRecibida.ImporteRectificacion.BaseRectificada)
            data.drNew.Item("CuotaRectificada") = General.FormatoNumericoLocal(data.FacturaRecibida.ImporteRectificacion.CuotaRectificada)
            data.drNew.Item("CuotaRecargoRectificado") = General.FormatoNumericoLocal(data.FacturaRecibida.ImporteRectificacion.CuotaRecargoRectificado)
        End If

        If data.FacturaRecibida.BaseImponibleACoste Is Nothing = False Then data.drNew.Item("BaseImponibleACoste") = General.FormatoNumericoLocal(data.FacturaRecibida.BaseImponibleACoste)

        data.drNew.Item("ContraparteNombreRazon") = data.FacturaRecibida.Contraparte.NombreRazon
        ' The main regime key is checked with Length because it can be empty, while the two
        ' additional keys use their Specified flags. All three share ListaRI_23 and store either
        ' the first match's description or the enum's name.
        If Length(data.FacturaRecibida.ClaveRegimenEspecialOTrascendencia) > 0 Then
            Dim drP As List(Of DataRow)
            If ListaRI_23 Is Nothing = False Then drP = (From p In ListaRI_23 Where Not p.IsNull("SIIValorEnum") AndAlso p.Item("SIIValorEnum") = data.FacturaRecibida.ClaveRegimenEspecialOTrascendencia Select p).ToList
            If Not drP Is Nothing AndAlso drP.Count > 0 Then
                data.drNew.Item("ClaveRegimenEspecialOTrascendencia") = drP(0).Item("DescCodigo")
            Else
                data.drNew.Item("ClaveRegimenEspecialOTrascendencia") = data.FacturaRecibida.ClaveRegimenEspecialOTrascendencia.ToString
            End If
        End If

        If data.FacturaRecibida.ClaveRegimenEspecialOTrascendenciaAdicional1Specified Then
            Dim drP As List(Of DataRow)
            If ListaRI_23 Is Nothing = False Then drP = (From p In ListaRI_23 Where Not p.IsNull("SIIValorEnum") AndAlso p.Item("SIIValorEnum") = data.FacturaRecibida.ClaveRegimenEspecialOTrascendenciaAdicional1 Select p).ToList
            If Not drP Is Nothing AndAlso drP.Count > 0 Then
                data.drNew.Item("ClaveRegimenEspecialOTrascendencia1") = drP(0).Item("DescCodigo")
            Else
                data.drNew.Item("ClaveRegimenEspecialOTrascendencia1") = data.FacturaRecibida.ClaveRegimenEspecialOTrascendenciaAdicional1.ToString
            End If
        End If

        If data.FacturaRecibida.ClaveRegimenEspecialOTrascendenciaAdicional2Specified Then
            Dim drP As List(Of DataRow)
            If ListaRI_23 Is Nothing = False Then drP = (From p In ListaRI_23 Where Not p.IsNull("SIIValorEnum") AndAlso p.Item("SIIValorEnum") = data.FacturaRecibida.ClaveRegimenEspecialOTrascendenciaAdicional2 Select p).ToList
            If Not drP Is Nothing AndAlso drP.Count > 0 Then
                data.drNew.Item("ClaveRegimenEspecialOTrascendencia2") = drP(0).Item("DescCodigo")
            Else
                data.drNew.Item("ClaveRegimenEspecialOTrascendencia2") = data.FacturaRecibida.ClaveRegimenEspecialOTrascendenciaAdicional2.ToString
            End If
        End If

        If Length(data.FacturaRecibida.NumRegistroAcuerdoFacturacion) > 0 Then data.drNew.Item("NumRegistroAcuerdoFacturacion") = data.FacturaRecibida.NumRegistroAcuerdoFacturacion

        ' An IDOtroType counterpart supplies the country (only when specified), the ID and the ID
        ' type; the type is replaced by its description when ListaRI_4 matches. Any other
        ' counterpart is stored directly as ContraparteID, leaving country and ID type DBNull.
        If TypeOf data.FacturaRecibida.Contraparte.Item Is FacturasRecibidas.IDOtroType Then
            Dim Contraparte As FacturasRecibidas.IDOtroType = data.FacturaRecibida.Contraparte.Item
            If Contraparte.CodigoPaisSpecified Then data.drNew.Item("ContraparteCodigoISO") = Contraparte.CodigoPais

            data.drNew.Item("ContraparteID") = Contraparte.ID
            Dim drP As List(Of DataRow)
            If ListaRI_4 Is Nothing = False Then drP = (From p In ListaRI_4 Where Not p.IsNull("SIIValorEnum") AndAlso p.Item("SIIValorEnum") = Contraparte.IDType Select p).ToList
            If Not drP Is Nothing AndAlso drP.Count > 0 Then
                data.drNew.Item("ContraparteIDTipo") = drP(0).Item("DescCodigo")
            Else
                data.drNew.Item("ContraparteIDTipo") = Contraparte.IDType
            End If
        Else
            data.drNew.Item("ContraparteID") = data.FacturaRecibida.Contraparte.Item
        End If

        data.drNew.Item("FechaRegContable") = General.FormatoDateLocal(data.FacturaRecibida.FechaRegContable)

        data.drNew.Item("CuotaDeducible") = General.FormatoNumericoLocal(data.FacturaRecibida.CuotaDeducible)

        ' Both totals start at zero, so an invoice without a VAT breakdown gets 0 in both columns
        ' rather than DBNull.
        Dim BaseImponible As Double
        Dim CuotaSoportada As Double

        If Not data.FacturaRecibida.DesgloseFactura Is Nothing AndAlso Not data.FacturaRecibida.DesgloseFactura.DesgloseIVA Is Nothing Then
            For Each reg As FacturasRecibidas.DetalleIVARecibidaType In data.FacturaRecibida.DesgloseFactura.DesgloseIVA
                ' Example: two breakdown lines whose values FormatoNumericoLocal yields as bases
                ' 100 and 50 and quotas 21 and 10.5 give BaseImponible 150 and CuotaSoportada
                ' 31.5.
                BaseImponible += General.FormatoNumericoLocal(reg.BaseImponible)
                CuotaSoportada += General.FormatoNumericoLocal(reg.CuotaSoportada)
            Next
        End If
        data.drNew.Item("BaseImponible") = BaseImponible
        data.drNew.Item("CuotaSoportada") = CuotaSoportada

    End Sub
End Class
