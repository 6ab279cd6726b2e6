''' <summary>The labour an operation type proposes (tbBdgTipoOperacionMod: IDTipoOperacion, IDOperario, Tiempo).</summary>
Public Class BdgTipoOperacionMod
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgTipoOperacionMod"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
