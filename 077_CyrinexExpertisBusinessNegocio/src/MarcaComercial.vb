''' <summary>The trade marks of the items (tbMaestroMarcaComercial: IDMarcaComercial, DescMarcaComercial); a wine item names its own.</summary>
Public Class MarcaComercial
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroMarcaComercial"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
