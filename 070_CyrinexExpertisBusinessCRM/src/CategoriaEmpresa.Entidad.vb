Partial Public Class CategoriaEmpresa

    ''' <summary>
    ''' The data of the entity a category names (its rows; its first column is the field the
    ''' category's value is looked up by): a company's value for such a category is searched
    ''' among them.
    ''' </summary>
    <Task()> Public Shared Function ObtenerDatosEntidad(ByVal Entidad As String, ByVal services As ServiceProvider) As DataTable
        If Length(Entidad) = 0 Then Return Nothing
        Return BusinessHelper.CreateBusinessObject(Entidad).Filter()
    End Function

End Class
