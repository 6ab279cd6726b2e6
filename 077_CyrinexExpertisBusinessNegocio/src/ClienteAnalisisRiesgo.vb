''' <summary>
''' The rows of a customers' risk analysis (tbClienteAnalisisRiesgo: the layout the rental
''' invoicing fills, one row a customer, with its granted and live risk, what it has pending to
''' bill, what is left of it and whether it is exceeded).
''' </summary>
Partial Public Class ClienteAnalisisRiesgo
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbClienteAnalisisRiesgo"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
