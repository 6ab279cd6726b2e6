''' <summary>The miscellaneous costs of an article (tbArticuloVarios): IDArticulo, the kind (Tipo, enumCosteVarios) and its Valor.</summary>
Public Class ArticuloVarios
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbArticuloVarios"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
