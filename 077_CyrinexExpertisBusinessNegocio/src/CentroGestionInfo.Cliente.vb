Partial Public Class CentroGestionInfo
    ''' <summary>The centre's customer: the till's sales go to it unless another is chosen.</summary>
    Public IDCliente As String
End Class
