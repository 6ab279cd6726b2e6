''' <summary>Markets (tbMaestroMercado: IDMercado, DescMercado) a customer belongs to.</summary>
Public Class Mercado
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroMercado"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
