''' <summary>Families of fixed-asset elements within their type (tbMaestroFamiliaElemento: IDTipoElemento, IDFamiliaElemento, DescFamiliaElemento).</summary>
Public Class FamiliaElemento
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroFamiliaElemento"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
