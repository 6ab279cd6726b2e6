''' <summary>The sundry costs an operation type proposes (tbBdgTipoOperacionVarios: IDTipoOperacion, IDVarios, Cantidad).</summary>
Public Class BdgTipoOperacionVarios
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgTipoOperacionVarios"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
