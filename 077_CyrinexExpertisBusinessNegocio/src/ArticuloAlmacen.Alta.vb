''' <summary>An article in a warehouse.</summary>
<Serializable()> Public Class DataArticuloAlmacen
    Public IDArticulo As String
    Public IDAlmacen As String
    Public Sub New(ByVal IDArticulo As String, ByVal IDAlmacen As String)
        Me.IDArticulo = IDArticulo
        Me.IDAlmacen = IDAlmacen
    End Sub
End Class

Partial Public Class ArticuloAlmacen

    ''' <summary>
    ''' Puts an article in a warehouse (its tbArticuloAlmacen row, no stock yet) when it is not there,
    ''' as a lot breakdown of a purchase note line needs before its lots come in.
    ''' </summary>
    <Task()> Public Shared Sub AltaArticuloAlmacen(ByVal data As DataArticuloAlmacen, ByVal services As ServiceProvider)
        If Length(data.IDArticulo) = 0 OrElse Length(data.IDAlmacen) = 0 Then Exit Sub
        Dim dt As DataTable = New ArticuloAlmacen().SelOnPrimaryKey(data.IDArticulo, data.IDAlmacen)
        If dt.Rows.Count > 0 Then Exit Sub
        Dim dr As DataRow = dt.NewRow
        dr("IDArticulo") = data.IDArticulo
        dr("IDAlmacen") = data.IDAlmacen
        dr("StockFisico") = 0
        dt.Rows.Add(dr)
        BusinessHelper.UpdateTable(dt)
    End Sub

End Class
