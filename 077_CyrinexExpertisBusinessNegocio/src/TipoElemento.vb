''' <summary>Types of fixed-asset elements (tbMaestroTipoElemento: IDTipoElemento, DescTipoElemento).</summary>
Public Class TipoElemento
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTipoElemento"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
