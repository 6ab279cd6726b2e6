Partial Public Class Proveedor

    ''' <summary>
    ''' The databases of the installation (IDBaseDatos, BaseDatos, DescBaseDatos): the group's
    ''' companies a supplier may be, as for the customers (Cliente.ObtenerXDataBase).
    ''' </summary>
    <Task()> Public Shared Function ObtenerXDataBase(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Return ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf Cliente.ObtenerXDataBase, data, services)
    End Function

End Class
