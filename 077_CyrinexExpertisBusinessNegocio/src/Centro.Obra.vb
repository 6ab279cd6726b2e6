Partial Public Class Centro

    ''' <summary>The row of a work centre (its description and rates for a project's centre lines); a centre that does not exist is an error.</summary>
    <Task()> Public Shared Function ValidaCentro(ByVal IDCentro As String, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = New Centro().SelOnPrimaryKey(IDCentro)
        If dt.Rows.Count = 0 Then ApplicationService.GenerateError("El Centro | no existe.", Quoted(IDCentro))
        Return dt
    End Function

End Class
