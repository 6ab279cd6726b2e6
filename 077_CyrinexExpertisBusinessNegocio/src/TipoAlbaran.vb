''' <summary>The kinds of delivery note (tbMaestroTipoAlbaran: IDTipoAlbaran, DescTipoAlbaran, whether its notes are invoiced, and the system ones), kept by 061's MntoTipoAlbaran.</summary>
Public Class TipoAlbaran
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTipoAlbaran"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
