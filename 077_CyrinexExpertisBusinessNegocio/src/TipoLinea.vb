''' <summary>The kinds of document line (tbMaestroTipoLinea: IDTipoLinea, DescTipoLinea), kept by 061's MntoTipoLinea.</summary>
Public Class TipoLinea
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTipoLinea"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
