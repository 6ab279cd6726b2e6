''' <summary>The kinds of classification (tbMaestroTipoClasif: IDTipoClasif, DescTipoClasif), kept by 061's MntoTipoClasif.</summary>
Public Class TipoClasif
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTipoClasif"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
