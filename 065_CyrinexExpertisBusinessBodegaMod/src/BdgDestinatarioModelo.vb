''' <summary>
''' The addressees of declarations (tbBdgDestinatarioModelo: IDDestinatarioModelo, DescDestinatarioModelo): 009's declarations query filters by them.
''' </summary>
Public Class BdgDestinatarioModelo
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgDestinatarioModelo"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
