''' <summary>Barrel toasts (tbBdgTostado: IDTostado, DescTostado), kept by 005's BdgTostado grid.</summary>
Public Class BdgTostado
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgTostado"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
