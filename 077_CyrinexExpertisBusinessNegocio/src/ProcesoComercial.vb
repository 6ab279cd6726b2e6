''' <summary>An article in a quantity, on a date and (optionally) a warehouse, whose cost is sought for a sale.</summary>
<Serializable()> Partial Public Class DataCalculoTarifaComercial
    Public IDArticulo As String
    Public Cantidad As Double
    Public Fecha As Date
    Public IDAlmacen As String
    ''' <summary>The cost found (PrecioCosteA), also returned by ProcesoComercial.TarifaCosteArticulo.</summary>
    Public DatosTarifa As DataTarifaCompra

    Public Sub New(ByVal IDArticulo As String, ByVal Cantidad As Double, ByVal Fecha As Date)
        Me.IDArticulo = IDArticulo
        Me.Cantidad = Cantidad
        Me.Fecha = Fecha
    End Sub
End Class

''' <summary>Rules of the sales side that the posting of invoices reads.</summary>
Partial Public Class ProcesoComercial

    ''' <summary>
    ''' The cost of an article sold: the average price of its warehouse (tbArticuloAlmacen.PrecioMedioA)
    ''' when a warehouse is given and keeps one, else the article's standard price (A).
    ''' </summary>
    <Task()> Public Shared Function TarifaCosteArticulo(ByVal data As DataCalculoTarifaComercial, ByVal services As ServiceProvider) As DataTarifaCompra
        Dim t As New DataTarifaCompra
        data.DatosTarifa = t
        If Length(data.IDArticulo) = 0 Then Return t
        Dim art As ArticuloInfo = services.GetService(Of EntityInfoCache(Of ArticuloInfo))().GetEntity(data.IDArticulo)
        t.PrecioCosteA = art.PrecioEstandarA
        If Length(data.IDAlmacen) > 0 Then
            Dim dt As DataTable = New ArticuloAlmacen().SelOnPrimaryKey(data.IDArticulo, data.IDAlmacen)
            If dt.Rows.Count > 0 AndAlso dt.Columns.Contains("PrecioMedioA") AndAlso Nz(dt.Rows(0)("PrecioMedioA"), 0) <> 0 Then
                t.PrecioCosteA = dt.Rows(0)("PrecioMedioA")
            End If
        End If
        Return t
    End Function

End Class
