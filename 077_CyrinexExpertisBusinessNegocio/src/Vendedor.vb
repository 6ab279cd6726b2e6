''' <summary>Sellers (tbMaestroVendedor: IDVendedor, DescVendedor), kept by 153's MntoVendedor.</summary>
Public Class Vendedor
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroVendedor"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
