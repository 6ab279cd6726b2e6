''' <summary>The materials an operation type proposes (tbBdgTipoOperacionMaterial: IDTipoOperacion, IDArticulo, Cantidad).</summary>
Public Class BdgTipoOperacionMaterial
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgTipoOperacionMaterial"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
