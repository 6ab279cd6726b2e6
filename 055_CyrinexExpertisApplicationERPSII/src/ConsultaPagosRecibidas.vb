' Turns a response to a query on payments received for an invoice into a table of payment rows,
' and records the response file name on the matching send-control record.
' TratarRespuestaConsultaPagosRecibidas takes a wrapper with the control id, file name, parsed
' result and invoice, plus a code-list table. It narrows the code list to the document-type list,
' stamps FicheroRecibido on the control row, then fills one row per response record using the
' column layout from GetDtRespuestaPagos. Option Compare Text makes string comparisons here
' case-insensitive.
Option Compare Text

Imports System
Imports Cyrinex.Expertis.Business.SII.PagosRecibidos
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE.BusinessProgramming
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Data
Imports Cyrinex.Expertis.Engine.Data.SQLConstructor
Imports Cyrinex.Expertis.Business.FI
Imports Cyrinex.Expertis.Engine.Services.FileManagement
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.SII
Imports System.Windows.Forms

Public Class ConsultaPagosRecibidas


#Region "Private/Public Functions"

    ''' <summary>
    ''' Column names must match the names written in TratarRespuestaConsultaPagosRecibidas, because
    ''' assigning to an unknown column name throws. The first seven columns hold invoice and
    ''' presentation data, and the last four hold payment data.
    ''' </summary>
    Public Function GetDtRespuestaPagos() As DataTable
        Dim dt As New DataTable

        dt.Columns.Add("IDEmisorFactura", GetType(String))
        dt.Columns.Add("NombreRazon", GetType(String))
        dt.Columns.Add("NumSerieFacturaEmisor", GetType(String))
        dt.Columns.Add("FechaExpedicionFacturaEmisor", GetType(Date))
        dt.Columns.Add("NIFPresentador", GetType(String))
        dt.Columns.Add("TimestampPresentacion", GetType(String))
        dt.Columns.Add("CSV", GetType(String))

        dt.Columns.Add("Fecha", GetType(Date))
        dt.Columns.Add("Importe", GetType(Double))
        dt.Columns.Add("Medio", GetType(String))
        dt.Columns.Add("Cuenta_O_Medio", GetType(String))

        Return dt
    End Function

#End Region

#Region "Clases Auxiliares"

    ''' <summary>
    ''' Input for TratarRespuestaConsultaPagosRecibidas: the control record to update, the response
    ''' file name to store on it, the parsed query result and the invoice.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarRespuestaConsultaPagosRecibidas
        Public IDSIIControlEnvio As Guid
        Public Result As RespuestaConsultaPagosType
        Public Fra As DataIDFacturas
        Public NombreFicheroRespuesta As String

        Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As RespuestaConsultaPagosType, ByVal Fra As DataIDFacturas)
            MyBase.New()
            Me.IDSIIControlEnvio = IDSIIControlEnvio
            Me.Result = Result
            Me.NombreFicheroRespuesta = NombreFicheroRespuesta
            Me.Fra = Fra
        End Sub

    End Class

    ''' <summary>
    ''' Output wrapper; dt stays Nothing until the processing method assigns the filled table.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarRespuestaConsultaPagosRecibidasResult

        Public dt As DataTable

        Public Sub New()
            MyBase.New()
        End Sub

    End Class

#End Region


    ''' <summary>
    ''' Returns Nothing when there is no result or when ListaCodigos is null or empty. In that case
    ''' the control record is not updated, even for a valid response.
    ''' </summary>
    Public Function TratarRespuestaConsultaPagosRecibidas(ByVal data As DataTratarRespuestaConsultaPagosRecibidas, ByVal ListaCodigos As DataTable) As DataTratarRespuestaConsultaPagosRecibidasResult
        If Not data.Result Is Nothing Then

            If Not (ListaCodigos Is Nothing OrElse ListaCodigos.Rows.Count = 0) Then
                ' Id of the code list for document type, used to keep only that list's entries.
                Dim IDLista$ = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.TipoDocumento) ' Lista Fra
                ' Rows with a null IDLista are skipped before the comparison.
                Dim lstFras As List(Of DataRow) = (From rw In ListaCodigos Where Not rw.IsNull("IDLista") AndAlso rw("IDLista") = IDLista).ToList
                Dim dtListaFras As DataTable = Nothing
                ' CopyToDataTable throws on an empty sequence, so it runs only when a row matched.
                ' Otherwise dtListaFras stays Nothing and Medio is later left unset.
                If lstFras.Count > 0 Then dtListaFras = lstFras.CopyToDataTable

#Region "Actualizar Punteros"
                Dim SII As New SIIControlEnvio
                ' Busco los punteros.
                ' * FicheroRecibido
                Dim dtCtrls As DataTable = SII.SelOnPrimaryKey(data.IDSIIControlEnvio)
                ' If no control row exists for the id, the file name is not stored and processing
                ' still continues.
                If dtCtrls.Rows.Count > 0 Then
                    Dim row As DataRow = dtCtrls.Rows(0)
                    row("FicheroRecibido") = data.NombreFicheroRespuesta
                    SII.Update(dtCtrls)
                End If
#End Region

#Region "Recorrer Ficheros"
                Dim dt As DataTable = GetDtRespuestaPagos()
                ' Assumes Result is a RespuestaConsultaFacturaPagosType, and the cast throws
                ' otherwise. Any outcome other than Correcta returns an empty table rather than
                ' Nothing.
                If DirectCast(data.Result, RespuestaConsultaFacturaPagosType).ResultadoConsulta = ResultadoConsultaType.Correcta Then
                    ' One output row per payment record. The invoice fields come from the
                    ' response-level IDFactura, so they repeat on every row.
                    For Each reg As RegistroRespuestaConsultaPagosType In data.Result.RegistroRespuestaConsultaPagos
                        Dim rw As DataRow = dt.NewRow
                        If Not DirectCast(data.Result, RespuestaConsultaFacturaPagosType).IDFactura Is Nothing Then
                            If Not DirectCast(data.Result, RespuestaConsultaFacturaPagosType).IDFactura.IDEmisorFactura Is Nothing AndAlso Not DirectCast(data.Result, RespuestaConsultaFacturaPagosType).IDFactura.IDEmisorFactura.Item Is Nothing Then
                                ' The issuer item is either an IDOtroType, whose ID is stored, or
                                ' a value that is stored as it is.
                                If TypeOf DirectCast(data.Result, RespuestaConsultaFacturaPagosType).IDFactura.IDEmisorFactura.Item Is IDOtroType Then
                                    Dim itm As IDOtroType = DirectCast(DirectCast(data.Result, RespuestaConsultaFacturaPagosType).IDFactura.IDEmisorFactura.Item, IDOtroType)
                                    rw("IDEmisorFactura") = itm.ID
                                Else
                                    rw("IDEmisorFactura") = DirectCast(data.Result, RespuestaConsultaFacturaPagosType).IDFactura.IDEmisorFactura.Item
                                End If
                            End If
                            ' CSV is also written in the presentation block below, with the same
                            ' value, so rows without IDFactura still get it.
                            If Not reg.DatosPresentacion Is Nothing AndAlso Length(reg.DatosPresentacion.CSV) > 0 Then
                                rw("CSV") = reg.DatosPresentacion.CSV
                            End If
                            rw("NombreRazon") = DirectCast(data.Result, RespuestaConsultaFacturaPagosType).IDFactura.IDEmisorFactura.NombreRazon
                            rw("NumSerieFacturaEmisor") = DirectCast(data.Result, RespuestaConsultaFacturaPagosType).IDFactura.NumSerieFacturaEmisor
                            ' Date values are converted to local format through the shared helper
                            ' before being stored in the Date columns.
                            rw("FechaExpedicionFacturaEmisor") = General.FormatoDateLocal(DirectCast(data.Result, RespuestaConsultaFacturaPagosType).IDFactura.FechaExpedicionFacturaEmisor)
                        End If

                        If Not reg.DatosPresentacion Is Nothing Then
                            If Length(reg.DatosPresentacion.CSV) > 0 Then
                                rw("CSV") = reg.DatosPresentacion.CSV
                            End If
                            rw("NIFPresentador") = reg.DatosPresentacion.NIFPresentador
                            rw("TimestampPresentacion") = General.FormatoDateLocal(reg.DatosPresentacion.TimestampPresentacion)
                        End If

                        If Not reg.DatosPago Is Nothing Then
                            With reg.DatosPago
                                rw("Fecha") = General.FormatoDateLocal(.Fecha)
                                rw("Importe") = General.FormatoNumericoLocal(.Importe)
                                If Not dtListaFras Is Nothing Then
                                    ' Maps the payment method code to the DescCodigo of the first
                                    ' code-list row whose SIIValorEnum matches it. Without a
                                    ' match, the method's own text is stored instead.
                                    Dim rws As List(Of DataRow) = (From rw1 In dtListaFras Where Not rw1.IsNull("SIIValorEnum") AndAlso rw1("SIIValorEnum") = .Medio).ToList
                                    If Not rws Is Nothing AndAlso rws.Count > 0 Then
                                        rw("Medio") = rws(0)("DescCodigo")
                                    Else
                                        rw("Medio") = .Medio.ToString
                                    End If
                                End If
                                rw("Cuenta_O_Medio") = .Cuenta_O_Medio
                            End With
                        End If

                        ' The row is added even when every data section was missing, leaving those
                        ' columns DBNull.
                        dt.Rows.Add(rw)
                    Next
                End If
#End Region
                Return New DataTratarRespuestaConsultaPagosRecibidasResult() With {.dt = dt}
            End If
        End If
        Return Nothing
    End Function
End Class
