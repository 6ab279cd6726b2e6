''' <summary>
''' Payments (tbPago): the dues of the purchase invoices and what was paid of them. Their dates
''' drive the declaration date of the purchase invoice and the date of the collection that a
''' payment settles (tbPago.IDCobro).
''' </summary>
Public Class Pago
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbPago"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' The declaration date of the payment's purchase invoice (FechaParaDeclaracion): the latest
    ''' payment date of its dues once all of them are paid, none while any is pending. The payment
    ''' given is taken as it stands in memory.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarFechaParaDeclaracionFactura(ByVal data As IPropertyAccessor, ByVal services As ServiceProvider)
        If Length(data("IDFactura")) = 0 Then Exit Sub
        Dim dtPagos As DataTable = New Pago().Filter(New NumberFilterItem("IDFactura", data("IDFactura")))
        Dim fecha As Object = Cobro.FechaUltimoVencimientoCobrado(dtPagos, "IDPago", data("IDPago"), data("FechaPago"), "FechaPago")
        Dim dtFactura As DataTable = New FacturaCompraCabecera().SelOnPrimaryKey(data("IDFactura"))
        If dtFactura.Rows.Count > 0 Then
            dtFactura.Rows(0)("FechaParaDeclaracion") = fecha
            BusinessHelper.UpdateTable(dtFactura)
        End If
    End Sub

    ''' <summary>
    ''' The payments that the collection settles (tbPago.IDCobro) take its collection date as their
    ''' payment date; a collection without date leaves them without one.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarFechaPagoDesdeCobro(ByVal data As IPropertyAccessor, ByVal services As ServiceProvider)
        If Length(data("IDCobro")) = 0 Then Exit Sub
        Dim dtPagos As DataTable = New Pago().Filter(New NumberFilterItem("IDCobro", data("IDCobro")))
        If dtPagos.Rows.Count = 0 Then Exit Sub
        For Each dr As DataRow In dtPagos.Rows
            dr("FechaPago") = IIf(Length(data("FechaCobro")) > 0, data("FechaCobro"), DBNull.Value)
        Next
        BusinessHelper.UpdateTable(dtPagos)
    End Sub

End Class

''' <summary>Periodic payments (tbPagoPeriodico), the revisions of which the history posting reads.</summary>
Public Class PagoPeriodico
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbPagoPeriodico"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
