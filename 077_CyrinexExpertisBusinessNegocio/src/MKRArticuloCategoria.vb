''' <summary>The articles placed in a publishing category (tbMKRArticuloCategoria: IDCategoria, IDArticulo).</summary>
Public Class MKRArticuloCategoria
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMKRArticuloCategoria"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
