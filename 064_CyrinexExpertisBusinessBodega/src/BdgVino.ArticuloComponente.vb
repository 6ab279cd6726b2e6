Partial Public Class BdgVino

    ''' <summary>A material charged to a wine in an operation must be an article of the master that is active.</summary>
    <Task()> Public Shared Function ValidarArticuloComponente(ByVal data As String, ByVal services As ServiceProvider) As Boolean
        If Length(data) = 0 Then Return False
        Dim dt As DataTable = New Articulo().SelOnPrimaryKey(data)
        Return dt.Rows.Count > 0 AndAlso Nz(dt.Rows(0)("Activo"), False)
    End Function

End Class
