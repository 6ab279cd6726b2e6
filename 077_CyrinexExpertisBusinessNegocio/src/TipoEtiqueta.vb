''' <summary>Label formats (tbMaestroTipoEtiqueta: IDTipoEtiqueta, DescTipoEtiqueta) a customer wants on its boxes and containers.</summary>
Public Class TipoEtiqueta
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTipoEtiqueta"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
