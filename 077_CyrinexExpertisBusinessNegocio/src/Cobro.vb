''' <summary>
''' Collections (tbCobro): the dues of the sales invoices and what was collected of them. Their
''' dates drive the declaration date of the invoice (a collected invoice is declared when its last
''' due is collected) and the date of the payment that a collection settles (tbCobro.IDPago).
''' </summary>
Public Class Cobro
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbCobro"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' The declaration date of the collection's sales invoice (FechaParaDeclaracion): the latest
    ''' collection date of its dues once all of them are collected, none while any is pending. The
    ''' collection given is taken as it stands in memory (it may not be saved yet).
    ''' </summary>
    <Task()> Public Shared Sub ActualizarFechaParaDeclaracionFactura(ByVal data As IPropertyAccessor, ByVal services As ServiceProvider)
        If Length(data("IDFactura")) = 0 Then Exit Sub
        Dim dtCobros As DataTable = New Cobro().Filter(New NumberFilterItem("IDFactura", data("IDFactura")))
        Dim fecha As Object = FechaUltimoVencimientoCobrado(dtCobros, "IDCobro", data("IDCobro"), data("FechaCobro"), "FechaCobro")
        Dim dtFactura As DataTable = New FacturaVentaCabecera().SelOnPrimaryKey(data("IDFactura"))
        If dtFactura.Rows.Count > 0 Then
            dtFactura.Rows(0)("FechaParaDeclaracion") = fecha
            BusinessHelper.UpdateTable(dtFactura)
        End If
    End Sub

    ''' <summary>
    ''' The collections that the payment settles (tbCobro.IDPago) take its payment date as their
    ''' collection date; a payment without date leaves them without one.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarFechaCobroDesdePago(ByVal data As IPropertyAccessor, ByVal services As ServiceProvider)
        If Length(data("IDPago")) = 0 Then Exit Sub
        Dim dtCobros As DataTable = New Cobro().Filter(New NumberFilterItem("IDPago", data("IDPago")))
        If dtCobros.Rows.Count = 0 Then Exit Sub
        For Each dr As DataRow In dtCobros.Rows
            dr("FechaCobro") = IIf(Length(data("FechaPago")) > 0, data("FechaPago"), DBNull.Value)
        Next
        BusinessHelper.UpdateTable(dtCobros)
    End Sub

    ''' <summary>
    ''' Saves the returned collections of a return posting (their entry columns and situation as the
    ''' posting left them) and gives back their IDs.
    ''' </summary>
    <Task()> Public Shared Function DevolucionCobros(ByVal data As DataTable, ByVal services As ServiceProvider) As Integer()
        Dim ids As New List(Of Integer)
        If data Is Nothing Then Return ids.ToArray
        For Each dr As DataRow In data.Rows
            If dr.RowState <> DataRowState.Deleted Then ids.Add(CInt(dr("IDCobro")))
        Next
        BusinessHelper.UpdateTable(data)
        Return ids.ToArray
    End Function

    ''' <summary>
    ''' The latest date of a set of dues once every one has it (DBNull otherwise, or with no dues);
    ''' the due of the given ID counts with the given date instead of its stored one.
    ''' </summary>
    Friend Shared Function FechaUltimoVencimientoCobrado(ByVal dt As DataTable, ByVal campoID As String, ByVal ID As Object, ByVal Fecha As Object, ByVal campoFecha As String) As Object
        Dim ultima As Date = Date.MinValue
        Dim hay As Boolean
        For Each dr As DataRow In dt.Rows
            Dim f As Object = dr(campoFecha)
            If Length(ID) > 0 AndAlso Nz(dr(campoID), 0) = ID Then f = Fecha
            If Length(f) = 0 Then Return DBNull.Value
            hay = True
            If CDate(f) > ultima Then ultima = CDate(f)
        Next
        If Not hay Then
            If Length(Fecha) = 0 Then Return DBNull.Value
            Return CDate(Fecha)
        End If
        Return ultima
    End Function

End Class
