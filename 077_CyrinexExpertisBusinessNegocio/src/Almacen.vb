Partial Public Class Almacen

    ''' <summary>Whether the warehouse is blocked (no stock may be moved in or out of it).</summary>
    <Task()> Public Shared Function ComprobarBloqueoAlmacen(ByVal IDAlmacen As String, ByVal services As ServiceProvider) As Boolean
        If Length(IDAlmacen) = 0 Then Return False
        Dim dt As DataTable = New Almacen().SelOnPrimaryKey(IDAlmacen)
        Return dt.Rows.Count > 0 AndAlso CBool(Nz(dt.Rows(0)("Bloqueado"), False))
    End Function

End Class
