''' <summary>Packaging formats (tbBdgFormatoEmbalaje: IDFormatoEmbalaje, DescFormatoEmbalaje), kept by 005's BdgMntoFormatoEmbalaje grid.</summary>
Public Class BdgFormatoEmbalaje
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgFormatoEmbalaje"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
