Partial Public Class Activo

    ''' <summary>
    ''' The state (tbMntoEstadoActivo) a rented asset takes when a return notice asks for its pickup
    ''' (parameter ESTACTPDTE).
    ''' </summary>
    <Task()> Public Shared Function EstadoPendiente(ByVal data As Object, ByVal services As ServiceProvider) As String
        Return New Parametro().Texto("ESTACTPDTE")
    End Function

    ''' <summary>
    ''' The state (tbMntoEstadoActivo) of an asset at work on a site, which it takes back when its
    ''' return notice is withdrawn (parameter ESTACTTRAB).
    ''' </summary>
    <Task()> Public Shared Function EstadoTrabajando(ByVal data As Object, ByVal services As ServiceProvider) As String
        Return New Parametro().Texto("ESTACTTRAB")
    End Function

End Class
