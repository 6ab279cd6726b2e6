''' <summary>
''' The credit insurers (tbMaestroAseguradora: IDAseguradora, DescAseguradora, its contact data),
''' kept by 131's MntoAseguradora; a customer names the insurer that covers its risk (IDAseguradora)
''' up to its LimiteCapitalAsegurado.
''' </summary>
Public Class Aseguradora
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroAseguradora"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
