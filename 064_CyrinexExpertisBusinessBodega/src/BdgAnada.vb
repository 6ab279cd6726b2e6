''' <summary>
''' The vintages (tbBdgMaestroAnada, keyed by IDAnada, described by DescAnada): a wine entry's
''' vintage split and the imported wine articles name one of them.
''' </summary>
Public Class BdgAnada
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgMaestroAnada"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
