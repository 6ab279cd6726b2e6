''' <summary>
''' The delivery note lines whose posting is undone and the side they belong to (sales or purchases).
''' </summary>
<Serializable()> Public Class DataLineasDescontabilizarAlbaran
    Public IDLineasAlbaran() As Object
    Public Circuito As Circuito

    Public Sub New(ByVal IDLineasAlbaran() As Object, ByVal Circuito As Circuito)
        Me.IDLineasAlbaran = IDLineasAlbaran
        Me.Circuito = Circuito
    End Sub
End Class

''' <summary>
''' What undoing the posting of delivery note lines (the permanent inventory's posting screens)
''' reads before ContabilizacionAlbaranCompra / ContabilizacionAlbaranVenta.Descontabilizar run.
''' </summary>
Public Class DescontabilizacionAlbaran

    ''' <summary>
    ''' The journal lines that posted the delivery note lines given: the lines of the journal whose
    ''' document is the delivery note line and whose entry type is the purchase (16) or sales (15)
    ''' delivery note's, with the line's invoicing state (EstadoFactura) and its fiscal year's state
    ''' (MesCierre, EjercicioCerrado). Ordered by fiscal year, entry and delivery note line, as the
    ''' unposting handles each such group once.
    ''' </summary>
    <Task()> Public Shared Function GetLineasDescontabilizar(ByVal data As DataLineasDescontabilizarAlbaran, ByVal services As ServiceProvider) As DataTable
        Dim strVista As String = "vNegDescontabilizarAlbaranVenta"
        If data.Circuito = Circuito.Compra Then strVista = "vNegDescontabilizarAlbaranCompra"
        Dim f As New Filter
        f.Add(New InListFilterItem("IDLineaAlbaran", data.IDLineasAlbaran, FilterType.Numeric))
        Return New BE.DataEngine().Filter(strVista, f, "*", "IDEjercicio, NAsiento, IDLineaAlbaran")
    End Function

End Class
